''' <summary>
''' Reads and writes rows of the PaymentTypes table as WelviNo.WC_PaymentTypes objects, and keeps
''' each payment type's IntacctDepartment and IntacctLocation entries in the external system map
''' through WC_ExternalSystemMapManager. Each write method builds a SQL string from the object's
''' fields and runs it on its own WC_Data instance, or inside a connection and transaction passed by
''' the caller. Save uses that to apply a list of added, modified and removed objects in one
''' transaction. The read methods fill objects through MapDataReaderToObject, which can also load
''' the two external map references per row when the Include flags are set. Deleting a payment type
''' first deletes its external map entries, then its own row.
''' </summary>
Public Class WC_PaymentTypesManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Starts False, so by default reads do not look up the IntacctDepartment map entry; when True,
    ''' MapDataReaderToObject fills ExternalReferenceToIntacctDepartment for every row it maps.
    ''' </summary>
    Private mbol_IncludeExternalReferenceToIntacctDepartmentInDataMapping As Boolean = False
    ''' <summary>
    ''' Starts False; when True, MapDataReaderToObject also looks up the IntacctLocation map entry
    ''' for every row, which adds one lookup per row read.
    ''' </summary>
    Private mbol_IncludeExternalReferenceIntacctLocationInDataMapping As Boolean = False

    Public Property IncludeExternalReferenceToIntacctDepartmentInDataMapping As Boolean
        Get
            Return mbol_IncludeExternalReferenceToIntacctDepartmentInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeExternalReferenceToIntacctDepartmentInDataMapping = value
        End Set
    End Property

    Public Property IncludeExternalReferenceToIntacctLocationInDataMapping As Boolean
        Get
            Return mbol_IncludeExternalReferenceIntacctLocationInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeExternalReferenceIntacctLocationInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Inserts one payment type and writes the key returned by ExecuteInsertCommand back into
    ''' obj.PaymentTypeID, so after the call the object refers to its new row. Pass both
    ''' TransactionConnection and TransactionObject to make the insert part of a caller's
    ''' transaction, as Save does.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_PaymentTypes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Both stamps are set on the object before the SQL string is built, so the values written
        ' to the row and the values left on the object match.
        obj.DateChanged = Date.Now.ToString
        obj.DateCreated = Date.Now.ToString
        Try
            ' The column list and the VALUES list must stay in the same order, fifteen entries
            ' each; strings, dates and booleans go through the WC_Data formatting helpers, while
            ' AccountingPackageID and CCGatewayID are appended as plain numbers via ToString.
            Dim SQL As String = "Insert Into PaymentTypes(PaymentType, Descr, GLAccountNum, NormalBalance, DateChanged, DateCreated, DebitAccount, CreditAccount, CashBasis, CreditCardType, AccountingPackageID, CCGatewayID, CashType, CheckType, ACHType)" & _
                            "VALUES(" & _
                            WC_Data.GetStringSQLValue(obj.PaymentType) & ", " & _
                            WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                            WC_Data.GetStringSQLValue(obj.GLAccountNum) & ", " & _
                            WC_Data.GetStringSQLValue(obj.NormalBalance) & ", " & _
                            WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                            WC_Data.GetStringSQLValue(obj.DebitAccount) & ", " & _
                            WC_Data.GetStringSQLValue(obj.CreditAccount) & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.CashBasis) & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.CreditCardType) & ", " & _
                            obj.AccountingPackageID.ToString & ", " & _
                            obj.CCGatewayID.ToString & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.CashType) & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.CheckType) & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.ACHType) & _
                            ")"


            Dim DataAccess As WC_Data = InitializeDataAccessLayer()
            ' Only the connection is tested: when it is supplied the insert runs on it with the
            ' given transaction, otherwise WC_Data runs the command without a caller transaction.
            If TransactionConnection IsNot Nothing Then
                obj.PaymentTypeID = DataAccess.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.PaymentTypeID = DataAccess.ExecuteInsertCommand(SQL)
            End If
            DataAccess.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes every column of the row whose PaymentTypeID equals obj.PaymentTypeID; obj must
    ''' already carry its key, and all fifteen columns are overwritten, not only changed ones.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_PaymentTypes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed; DateCreated is written back from the object as it stands,
        ' so an object not loaded from the database would overwrite the stored creation date with
        ' whatever it holds.
        obj.DateChanged = Date.Now.ToString
        Try
            Dim SQL As String = "Update PaymentTypes Set " & _
            "PaymentType = " & WC_Data.GetStringSQLValue(obj.PaymentType) & ", " & _
            "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
            "GLAccountNum = " & WC_Data.GetStringSQLValue(obj.GLAccountNum) & ", " & _
            "NormalBalance = " & WC_Data.GetStringSQLValue(obj.NormalBalance) & ", " & _
            "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
            "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
            "DebitAccount = " & WC_Data.GetStringSQLValue(obj.DebitAccount) & ", " & _
            "CreditAccount = " & WC_Data.GetStringSQLValue(obj.CreditAccount) & ", " & _
            "CashBasis = " & WC_Data.GetBooleanSQLValue(obj.CashBasis) & ", " & _
            "CreditCardType = " & WC_Data.GetBooleanSQLValue(obj.CreditCardType) & ", " & _
            "AccountingPackageID = " & obj.AccountingPackageID.ToString & ", " & _
            "CCGatewayID = " & obj.CCGatewayID.ToString & ", " & _
            "CashType = " & WC_Data.GetBooleanSQLValue(obj.CashType) & ", " & _
            "CheckType = " & WC_Data.GetBooleanSQLValue(obj.CheckType) & ", " & _
            "ACHType = " & WC_Data.GetBooleanSQLValue(obj.ACHType) & _
            " Where PaymentTypeID = " & obj.PaymentTypeID.ToString

            Dim da As WC_Data = InitializeDataAccessLayer()
            ' Same rule as Insert: a supplied connection puts the update in the caller's
            ' transaction, for example during Save.
            If TransactionConnection IsNot Nothing Then
                da.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                da.ExecuteUpdateCommand(SQL)
            End If

            da.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Deletes a payment type and, before that, its external system map entries, so no map row is
    ''' left pointing at a removed PaymentTypeID.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_PaymentTypes, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try

            ' The related map entries are removed through this manager's own TransactionConnection
            ' and TransactionObject, not through the connection and transaction passed to Delete.
            DeleteObjectsRelatedToPaymentType(obj)

            Dim SQL As String = "Delete From PaymentTypes Where PaymentTypeID = " & obj.PaymentTypeID.ToString
            Dim da As WC_Data = InitializeDataAccessLayer()

            ' The PaymentTypes row itself is deleted on the caller's transaction when one is
            ' passed, otherwise on a new WC_Data instance.
            If TransactionConnection IsNot Nothing Then
                da.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                da.ExecuteDeleteCommand(SQL)
            End If

            da.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Object overload; only obj.PaymentTypeID is used.
    ''' </summary>
    Public Sub DeleteObjectsRelatedToPaymentType(ByVal PaymentType As WelviNo.WC_PaymentTypes)
        DeleteObjectsRelatedToPaymentTypeID(PaymentType.PaymentTypeID)
    End Sub

    ''' <summary>
    ''' Looks up both the department and the location map entry for the ID and deletes each one that
    ''' exists, so a call makes zero, one or two deletes; a payment type with no entries is left as
    ''' is.
    ''' </summary>
    Public Sub DeleteObjectsRelatedToPaymentTypeID(ByVal PaymentTypeID As Integer)
        'Delete data relating to payment type in external system mapping table.
        Dim oWCExternalSystemMapManager As New WC_ExternalSystemMapManager
        Dim WCExternalSystemMap As WelviNo.WC_ExternalSystemMap = GetExternalReferenceToIntacctDepartmentForPaymentTypeID(PaymentTypeID)
        Dim WCExternalSystemMapLocation As WelviNo.WC_ExternalSystemMap = GetExternalReferenceToIntacctLocationForPaymentTypeID(PaymentTypeID)
        ' The map manager takes the TransactionConnection and TransactionObject of this manager,
        ' so its deletes join whatever transaction this instance was given before the call.
        oWCExternalSystemMapManager.TransactionConnection = TransactionConnection
        oWCExternalSystemMapManager.TransactionObject = TransactionObject
        If WCExternalSystemMap IsNot Nothing Then
            oWCExternalSystemMapManager.Delete(WCExternalSystemMap)
        End If
        If WCExternalSystemMapLocation IsNot Nothing Then
            oWCExternalSystemMapManager.Delete(WCExternalSystemMapLocation)
        End If
    End Sub

    ''' <summary>
    ''' Object overload; only PaymentType.PaymentTypeID is used, so the payment type must already
    ''' have its key.
    ''' </summary>
    Public Sub SaveIntacctDepartmentIDForPaymentType(ByVal PaymentType As WelviNo.WC_PaymentTypes, ByVal DepartmentID As String)
        SaveIntacctDepartmentIDForPaymentTypeID(PaymentType.PaymentTypeID, DepartmentID)
    End Sub

    ''' <summary>
    ''' Upserts the IntacctDepartment mapping: an existing entry gets the new DepartmentID,
    ''' otherwise a new entry is created, so each call leaves at most the one entry that the lookup
    ''' returns.
    ''' </summary>
    Public Sub SaveIntacctDepartmentIDForPaymentTypeID(ByVal PaymentTypeID As Integer, ByVal DepartmentID As String)
        'Save Intacct Department ID for payment type in table WC_ExternalSystemMap.
        Dim oWCExternalSystemMapManager As New WC_ExternalSystemMapManager
        ' The lookup takes the first matching map entry; when several exist, only that first one
        ' is updated.
        Dim WCExternalSystemMap As WelviNo.WC_ExternalSystemMap = GetExternalReferenceToIntacctDepartmentForPaymentTypeID(PaymentTypeID)
        If WCExternalSystemMap IsNot Nothing Then
            'Update WC_ExternalSystemMap.
            WCExternalSystemMap.ExternalID = DepartmentID
            oWCExternalSystemMapManager.Update(WCExternalSystemMap)
        Else
            'Insert WC_ExternalSystemMap.
            WCExternalSystemMap = New WelviNo.WC_ExternalSystemMap
            WCExternalSystemMap.ExternalID = DepartmentID
            ' A new entry needs all four fields: ExternalIDType and WCIDType are what the lookup
            ' methods below filter on, so a row saved with other types would not be found again.
            WCExternalSystemMap.ExternalIDType = WelviNo.WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctDepartment
            WCExternalSystemMap.WCID = PaymentTypeID
            WCExternalSystemMap.WCIDType = WelviNo.WC_ExternalSystemMap.WCIDTypeEnum.PaymentType
            oWCExternalSystemMapManager.Insert(WCExternalSystemMap)
        End If
    End Sub

    ''' <summary>
    ''' Object overload; only PaymentType.PaymentTypeID is used.
    ''' </summary>
    Public Sub SaveIntacctLocationIDForPaymentType(ByVal PaymentType As WelviNo.WC_PaymentTypes, ByVal LocationID As String)
        SaveIntacctLocationIDForPaymentTypeID(PaymentType.PaymentTypeID, LocationID)
    End Sub

    ''' <summary>
    ''' Same upsert as the department version, but for the IntacctLocation entry: update the found
    ''' entry's ExternalID, or insert a new entry keyed by PaymentTypeID.
    ''' </summary>
    Public Sub SaveIntacctLocationIDForPaymentTypeID(ByVal PaymentTypeID As Integer, ByVal LocationID As String)
        'Save Intacct Location ID for payment type in table WC_ExternalSystemMap.
        Dim oWCExternalSystemMapManager As New WC_ExternalSystemMapManager
        Dim WCExternalSystemMap As WelviNo.WC_ExternalSystemMap = GetExternalReferenceToIntacctLocationForPaymentTypeID(PaymentTypeID)
        If WCExternalSystemMap IsNot Nothing Then
            'Update WC_ExternalSystemMap.
            WCExternalSystemMap.ExternalID = LocationID
            oWCExternalSystemMapManager.Update(WCExternalSystemMap)
        Else
            'Insert WC_ExternalSystemMap.
            WCExternalSystemMap = New WelviNo.WC_ExternalSystemMap
            WCExternalSystemMap.ExternalID = LocationID
            ' IntacctLocation and PaymentType are the types
            ' GetExternalReferenceToIntacctLocationForPaymentTypeID searches for, so later reads
            ' find this entry.
            WCExternalSystemMap.ExternalIDType = WelviNo.WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctLocation
            WCExternalSystemMap.WCID = PaymentTypeID
            WCExternalSystemMap.WCIDType = WelviNo.WC_ExternalSystemMap.WCIDTypeEnum.PaymentType
            oWCExternalSystemMapManager.Insert(WCExternalSystemMap)
        End If
    End Sub


    ''' <summary>
    ''' Applies a list of changes in one transaction: Added objects are inserted, Modified updated
    ''' and Removed deleted, and any other state is skipped; each call shares the same connection
    ''' and transaction, so the statements commit together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_PaymentTypes))
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        DataAccess.Connection.Open()
        ' The transaction is opened on the WC_Data connection and handed to every Insert, Update
        ' and Delete below, which lets them run on that same connection.
        Dim trx As SqlClient.SqlTransaction = DataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            For Each obj In objCollection

                ' A zero PaymentTypeID marks an object with no row yet, so it is forced to Added
                ' whatever its state. Example: an object with ID 0 marked Removed is inserted, not
                ' deleted.
                If obj.PaymentTypeID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added

                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccess.Connection, trx)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccess.Connection, trx)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccess.Connection, trx)
                End Select
            Next

            ' Commit happens only after every object was processed without an exception; a failure
            ' in any one of them goes to the Catch block instead.
            trx.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
            Next

        Catch ex As Exception
            ' Any exception from the loop or the commit is passed, with the transaction, to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(trx, ex)
        Finally
            ' Runs on success and on failure, releasing the WC_Data instance that owns the
            ' connection.
            DataAccess.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the payment types whose IDs are in the list. An empty list skips the query and returns
    ''' an empty list, and IDs without a row are left out, so the result can be shorter than the
    ''' input and is in the database's order.
    ''' </summary>
    Public Function GetPaymentTypesList(ByVal PaymentTypeIDs As List(Of Integer)) As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            If PaymentTypeIDs.Count > 0 Then
                ' The IDs are joined into a comma-separated string and placed inside IN (...).
                ' Example: IDs 3 and 7 give ... PaymentTypeID in (3,7).
                Dim SQL As String = "Select * From PaymentTypes Where PaymentTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(PaymentTypeIDs, False) & ")"
                DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)
                While DataAccess.DataReader.Read
                    Dim obj As New WelviNo.WC_PaymentTypes
                    MapDataReaderToObject(DataAccess.DataReader, obj)
                    ' Runs after mapping so that the values just read are the ones recorded on the
                    ' object.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function
    ''' <summary>
    ''' Returns the single payment type for the ID. When no row matches, taking item 0 of the empty
    ''' list throws, so callers get an exception rather than Nothing or an empty object.
    ''' </summary>
    Public Function GetPaymentType(ByVal PaymentTypeID As Integer) As WelviNo.WC_PaymentTypes
        Dim PaymentType As New WelviNo.WC_PaymentTypes
        Try
            Dim PaymentTypeIDs As New List(Of Integer)
            PaymentTypeIDs.Add(PaymentTypeID)
            ' The object created above is replaced by the loaded one; it is only what remains if
            ' the list call itself throws.
            PaymentType = GetPaymentTypesList(PaymentTypeIDs)(0)
        Catch ex As Exception
            Throw ex
        End Try
        Return PaymentType
    End Function

    ''' <summary>
    ''' Returns the payment types whose AccountingPackageID matches that of any RevenueItems row
    ''' with this ItemNum; an ItemNum of zero or less returns an empty list without querying.
    ''' </summary>
    Public Function GetPaymentTypesAvailForRevenueItemNum(ByVal ItemNum As Integer) As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            If ItemNum > 0 Then
                ' The subquery can return several AccountingPackageIDs when several RevenueItems
                ' rows share the ItemNum, and a payment type matching any of them is included.
                Dim SQL As String = "Select * From PaymentTypes Where AccountingPackageID in (Select AccountingPackageID From RevenueItems Where ItemNum = " & ItemNum.ToString & ")"
                DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)
                While DataAccess.DataReader.Read
                    Dim obj As New WelviNo.WC_PaymentTypes
                    MapDataReaderToObject(DataAccess.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Same as GetPaymentTypesAvailForRevenueItemNum but limited to rows with CreditCardType = 1;
    ''' ItemNum of zero or less returns an empty list.
    ''' </summary>
    Public Function GetCredtCardPaymentTypesAvailForRevenueItemNum(ByVal ItemNum As Integer) As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            If ItemNum > 0 Then
                Dim SQL As String = "Select * From PaymentTypes Where CreditCardType = 1 And AccountingPackageID in (Select AccountingPackageID From RevenueItems Where ItemNum = " & ItemNum.ToString & ")"
                DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)
                While DataAccess.DataReader.Read
                    Dim obj As New WelviNo.WC_PaymentTypes
                    MapDataReaderToObject(DataAccess.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Loads every payment type, in no set order; each row goes through MapDataReaderToObject, so
    ''' the Include flags add lookups per row here too.
    ''' </summary>
    Public Function GetPaymentTypesList() As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "Select * From PaymentTypes "
            DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)
            While DataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_PaymentTypes
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns the rows for the given IDs as a DataTable filled by a SqlDataAdapter. An empty ID
    ''' list returns an empty table with no columns, since no query is run.
    ''' </summary>
    Public Function GetPaymentTypesDataTable(ByVal PaymentTypeIDs As List(Of Integer)) As DataTable
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Dim oDataTable As New DataTable
        Try
            If PaymentTypeIDs.Count > 0 Then
                Dim SQL As String = "Select * From PaymentTypes Where PaymentTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(PaymentTypeIDs, False) & ")"
                Dim da As SqlClient.SqlDataAdapter = DataAccess.GetDataAdapter(SQL)
                da.Fill(oDataTable)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return oDataTable
    End Function


    ''' <summary>
    ''' Wraps the single ID in a list and returns the table from GetPaymentTypesDataTable, so a
    ''' missing ID gives an empty table rather than an exception.
    ''' </summary>
    Public Function GetPaymentTypeDataTable(ByVal PaymentTypeID As Integer) As DataTable
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Dim oDataTable As New DataTable
        Try
            Dim PaymentTypeIDs As New List(Of Integer)
            PaymentTypeIDs.Add(PaymentTypeID)
            oDataTable = GetPaymentTypesDataTable(PaymentTypeIDs)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns all payment types sorted by PaymentType ascending, for a drop-down list. With
    ''' bolAddNone set, a placeholder named None with PaymentTypeID 0 is added first.
    ''' </summary>
    Public Function GetPaymentTypesListForDropDown(Optional ByVal bolAddNone As Boolean = False) As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "Select * From PaymentTypes Order By PaymentType ASC"
            DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)

            ' The placeholder is added after the reader is opened but before any row is read, so
            ' it stays first ahead of the sorted rows; it is not mapped from the database.
            If bolAddNone = True Then
                Dim obj As New WelviNo.WC_PaymentTypes
                obj.PaymentTypeID = 0
                obj.PaymentType = "None"
                objCollection.Add(obj)
            End If

            While DataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_PaymentTypes
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Same as GetPaymentTypesListForDropDown, limited to rows with CreditCardType = 1; the
    ''' optional None entry with ID 0 still comes first.
    ''' </summary>
    Public Function GetCreditCardPaymentTypesListForDropDown(Optional ByVal bolAddNone As Boolean = False) As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "Select * From PaymentTypes Where CreditCardType = 1 Order By PaymentType ASC"
            DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)

            If bolAddNone = True Then
                Dim obj As New WelviNo.WC_PaymentTypes
                obj.PaymentTypeID = 0
                obj.PaymentType = "None"
                objCollection.Add(obj)
            End If

            While DataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_PaymentTypes
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Counterpart of the credit card list: only rows with CreditCardType = 0, sorted by name, with
    ''' the optional None entry first.
    ''' </summary>
    Public Function GetNonCreditCardPaymentTypesListForDropDown(Optional ByVal bolAddNone As Boolean = False) As List(Of WelviNo.WC_PaymentTypes)
        Dim objCollection As New List(Of WelviNo.WC_PaymentTypes)
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "Select * From PaymentTypes Where CreditCardType = 0 Order By PaymentType ASC"
            DataAccess.OpenDataReader(SQL, CommandType.Text, Nothing)

            If bolAddNone = True Then
                Dim obj As New WelviNo.WC_PaymentTypes
                obj.PaymentTypeID = 0
                obj.PaymentType = "None"
                objCollection.Add(obj)
            End If

            While DataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_PaymentTypes
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Object overload; only PaymentType.PaymentTypeID is used.
    ''' </summary>
    Public Function GetExternalReferenceToIntacctDepartmentForPaymentType(ByVal PaymentType As WelviNo.WC_PaymentTypes) As WelviNo.WC_ExternalSystemMap
        Return GetExternalReferenceToIntacctDepartmentForPaymentTypeID(PaymentType.PaymentTypeID)
    End Function

    ''' <summary>
    ''' Finds the map entry of type IntacctDepartment for this payment type. The result is Nothing
    ''' when the manager returns Nothing or an empty list, and only the first entry is kept when
    ''' several match; the Save and Delete methods above rely on this Nothing to choose between
    ''' insert and update.
    ''' </summary>
    Public Function GetExternalReferenceToIntacctDepartmentForPaymentTypeID(ByVal PaymentTypeID As Integer) As WelviNo.WC_ExternalSystemMap
        Dim oWC_ExternalSystemMapManager As New WC_ExternalSystemMapManager
        Dim oWC_ExternalSystemMapList As List(Of WelviNo.WC_ExternalSystemMap) = oWC_ExternalSystemMapManager.GetExternalSystemMapsFromWCIDs(New List(Of Integer) From {PaymentTypeID}, WelviNo.WC_ExternalSystemMap.WCIDTypeEnum.PaymentType,
                                                                       WelviNo.WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctDepartment)
        Dim oWC_ExternalSystemMap As WelviNo.WC_ExternalSystemMap = Nothing
        If Not oWC_ExternalSystemMapList Is Nothing AndAlso oWC_ExternalSystemMapList.Count > 0 Then
            oWC_ExternalSystemMap = oWC_ExternalSystemMapList.Item(0)
        End If
        Return oWC_ExternalSystemMap
    End Function

    ''' <summary>
    ''' Object overload; only PaymentType.PaymentTypeID is used.
    ''' </summary>
    Public Function GetExternalReferenceToIntacctLocationForPaymentType(ByVal PaymentType As WelviNo.WC_PaymentTypes) As WelviNo.WC_ExternalSystemMap
        Return GetExternalReferenceToIntacctLocationForPaymentTypeID(PaymentType.PaymentTypeID)
    End Function

    ''' <summary>
    ''' Same as the department lookup but for IntacctLocation entries: first match, or Nothing when
    ''' none.
    ''' </summary>
    Public Function GetExternalReferenceToIntacctLocationForPaymentTypeID(ByVal PaymentTypeID As Integer) As WelviNo.WC_ExternalSystemMap
        Dim oWC_ExternalSystemMapManager As New WC_ExternalSystemMapManager
        Dim oWC_ExternalSystemMapList As List(Of WelviNo.WC_ExternalSystemMap) = oWC_ExternalSystemMapManager.GetExternalSystemMapsFromWCIDs(New List(Of Integer) From {PaymentTypeID}, WelviNo.WC_ExternalSystemMap.WCIDTypeEnum.PaymentType,
                                                                       WelviNo.WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctLocation)
        Dim oWC_ExternalSystemMap As WelviNo.WC_ExternalSystemMap = Nothing
        If Not oWC_ExternalSystemMapList Is Nothing AndAlso oWC_ExternalSystemMapList.Count > 0 Then
            oWC_ExternalSystemMap = oWC_ExternalSystemMapList.Item(0)
        End If
        Return oWC_ExternalSystemMap
    End Function

    ''' <summary>
    ''' Returns the lowest PaymentTypeId marked ACHType = 1 whose gateway type is active and is
    ''' either the Authorize_dot_net type with AuthNet_eCheck = 1 or the Beanstream type. An omitted
    ''' GatewayId is 0 for an Int32, so no gateway filter is added.
    ''' </summary>
    Public Function GetFirstAchPaymentTypeId(Optional GatewayId As Int32 = Nothing) As Integer
        Dim TheID As Integer = 0

        Try

            Dim db As New WC_Data
            Dim strSQL As String = "select top 1 PaymentTypeId From PaymentTypes"
            strSQL += " inner join CCGateways on PaymentTypes.CCGatewayID = CCGateways.CCGatewayID"
            strSQL += " inner join GatewayType on CCGateways.GatewayTypeID = GatewayType.GatewayTypeNumber"
            ' Inside the parentheses AND binds tighter than OR, so the test reads
            ' (Authorize_dot_net and AuthNet_eCheck = 1) OR Beanstream; AuthNet_eCheck is not
            ' checked for the Beanstream type.
            strSQL += " where PaymentTypes.ACHType = 1 and GatewayType.Inactive = 0 and (GatewayType.GatewayTypeNumber = " & WC_Global.Enums.Gateway_Type.Authorize_dot_net & " and CCGateways.AuthNet_eCheck = 1 OR GatewayType.GatewayTypeNumber = " & WC_Global.Enums.Gateway_Type.Beanstream & ")"
            ' A positive GatewayId adds a filter on that one gateway; zero or a negative value
            ' searches all gateways.
            If GatewayId > 0 Then
                strSQL += " and PaymentTypes.CCGatewayId = " & GatewayId
            End If

            ' Ordering by PaymentTypeId together with top 1 makes the result the smallest matching
            ' ID. Example: matches 12 and 5 return 5.
            strSQL += " order by PaymentTypeId"
            TheID = CInt(db.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType))
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return TheID

    End Function

    ''' <summary>
    ''' Copies each PaymentTypes column into obj only when the reader has that column, so a query
    ''' that selects fewer columns leaves the other properties as they were.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_PaymentTypes)
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then obj.PaymentTypeID = WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentType", DataReader) = True Then obj.PaymentType = WC_Data.GetDataReaderItemValue("PaymentType", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("GLAccountNum", DataReader) = True Then obj.GLAccountNum = WC_Data.GetDataReaderItemValue("GLAccountNum", DataReader)
        If WC_Data.DataReaderHasColumn("NormalBalance", DataReader) = True Then obj.NormalBalance = WC_Data.GetDataReaderItemValue("NormalBalance", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DebitAccount", DataReader) = True Then obj.DebitAccount = WC_Data.GetDataReaderItemValue("DebitAccount", DataReader)
        If WC_Data.DataReaderHasColumn("CreditAccount", DataReader) = True Then obj.CreditAccount = WC_Data.GetDataReaderItemValue("CreditAccount", DataReader)
        If WC_Data.DataReaderHasColumn("CashBasis", DataReader) = True Then obj.CashBasis = WC_Data.GetDataReaderItemValue("CashBasis", DataReader)
        If WC_Data.DataReaderHasColumn("CreditCardType", DataReader) = True Then obj.CreditCardType = WC_Data.GetDataReaderItemValue("CreditCardType", DataReader)
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then obj.AccountingPackageID = WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader)
        If WC_Data.DataReaderHasColumn("CCGatewayID", DataReader) = True Then obj.CCGatewayID = WC_Data.GetDataReaderItemValue("CCGatewayID", DataReader)
        If WC_Data.DataReaderHasColumn("CashType", DataReader) = True Then obj.CashType = WC_Data.GetDataReaderItemValue("CashType", DataReader)
        If WC_Data.DataReaderHasColumn("CheckType", DataReader) = True Then obj.CheckType = WC_Data.GetDataReaderItemValue("CheckType", DataReader)
        If WC_Data.DataReaderHasColumn("ACHType", DataReader) = True Then obj.ACHType = WC_Data.GetDataReaderItemValue("ACHType", DataReader)

        ' The external lookups use obj.PaymentTypeID, so they must stay after the column mapping.
        ' They run inside the callers' read loops while their reader is still open.
        If IncludeExternalReferenceToIntacctDepartmentInDataMapping = True Then
            obj.ExternalReferenceToIntacctDepartment = GetExternalReferenceToIntacctDepartmentForPaymentType(obj)
        End If
        If IncludeExternalReferenceToIntacctLocationInDataMapping = True Then
            obj.ExternalReferenceToIntacctLocation = GetExternalReferenceToIntacctLocationForPaymentType(obj)
        End If
    End Sub

    ''' <summary>
    ''' Reads only the CCGatewayID column for one payment type and stores the scalar result in an
    ''' Integer.
    ''' </summary>
    Public Function GetCCGatewayIDForPaymentTypeID(ByVal PaymentTypeID As Integer) As Integer
        Dim CCGatewayID As Integer = 0
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "Select CCGatewayID From PaymentTypes Where PaymentTypeID = " & PaymentTypeID.ToString
            CCGatewayID = DataAccess.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
        Return CCGatewayID
    End Function

    ''' <summary>
    ''' Shared helper that loads the payment type with a new manager and maps its flags to a
    ''' PayTypeEnum. CashType is tested first, so a type with both CashType and CheckType set gives
    ''' Cash; any type with neither set, for example a credit card or ACH type, gives PrePayment.
    ''' </summary>
    Public Shared Function GetPayTypeEnumByPaymentTypeID(ByVal PaymentTypeID As Integer) As WelviNo.WC_Payment.PayTypeEnum
        Dim PayType As WelviNo.WC_Payment.PayTypeEnum
        Dim PaymentType As New WelviNo.WC_PaymentTypes
        Dim oWC_PaymentTypesManager = New WC_PaymentTypesManager
        ' Taking item 0 throws when no row matches PaymentTypeID, so an unknown ID ends in an
        ' exception rather than a default PayType.
        PaymentType = oWC_PaymentTypesManager.GetPaymentTypesList(WC_ListHelper.ConvertIntegerToListOfInteger(PaymentTypeID))(0)

        If PaymentType.CashType Then
            PayType = WelviNo.WC_Payment.PayTypeEnum.Cash
        ElseIf PaymentType.CheckType Then
            PayType = WelviNo.WC_Payment.PayTypeEnum.Check
        Else
            PayType = WelviNo.WC_Payment.PayTypeEnum.PrePayment
        End If
        Return PayType
    End Function

End Class
