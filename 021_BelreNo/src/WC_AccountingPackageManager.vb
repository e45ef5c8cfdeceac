' Stores accounting-package records in the AccountingPackages table and answers lookup questions
' about them. Insert, Update and Delete each build one SQL statement from an object's properties.
' Each runs it through a WC_Data instance, either on its own connection or on a connection and
' transaction the caller passes in. Save drives all three inside a single transaction, choosing by
' each object's collection state. The read methods fill objects through MapDataReaderToObject and
' then record the loaded values as the object's original values, while the remaining functions run
' scalar queries against AccountingPackages and the tables that refer to a package by
' AccountingPackageID.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The class holds no fields; every method creates and disposes its own WC_Data, so an instance
''' carries no state between calls.
''' </summary>
Public Class WC_AccountingPackageManager
    Inherits WC_DataManagerBase


#Region "Database Methods"
    ''' <summary>
    ''' Values are written into the statement as literals: strings go through
    ''' WC_Data.GetStringSQLValue, the date through GetDateSQLValue, and EntityID and PackageType as
    ''' their ToString text. The key column is not listed, and the value ExecuteInsertCommand
    ''' returns is written back to obj.AccountingPackageID, which later Update and Delete calls use
    ''' to address the new row.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_AccountingPackage, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try


            Dim strSQLString As String
            strSQLString = "Insert Into AccountingPackages(EntityID, Name, PackageType, QB_ApplicationDirectory, QB_CompanyFile, MDGP_ConnectionString, Intacct_CustomerID, Intacct_UserID, Intacct_Password, QboToken, QboTokenSecret, AcquiredDate, QboCompanyId)" & _
            "VALUES(" & obj.EntityID.ToString & ", " & WC_Data.GetStringSQLValue(obj.Name) & ", " & obj.PackageType.ToString & ", " & _
             WC_Data.GetStringSQLValue(obj.QB_ApplicationDirectory) & ", " & WC_Data.GetStringSQLValue(obj.QB_CompanyFile) & ", " & _
                    WC_Data.GetStringSQLValue(obj.MDGP_ConnectionString) & ", " & WC_Data.GetStringSQLValue(obj.Intacct_CustomerID, Int32.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.Intacct_UserID) & ", " & WC_Data.GetStringSQLValue(obj.Intacct_Password, Int32.MaxValue) & ", " & _
                          WC_Data.GetStringSQLValue(obj.QboToken) & ", " & WC_Data.GetStringSQLValue(obj.QboTokenSecret) & ", " & WC_Data.GetDateSQLValue(obj.AcquiredDate) & ", " & WC_Data.GetStringSQLValue(obj.QboCompanyId) & ")"
            Dim objData As New WC_Data
            ' Only the connection is tested, so a connection passed without a transaction is
            ' handed on together with Nothing for the transaction.
            If TransactionConnection IsNot Nothing Then
                obj.AccountingPackageID = objData.ExecuteInsertCommand(strSQLString, TransactionConnection, TransactionObject)
            Else
                obj.AccountingPackageID = objData.ExecuteInsertCommand(strSQLString)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every stored column of the row whose AccountingPackageID matches obj; if no row
    ''' has that ID the statement matches nothing. PaymentTypeID and ItemNum, which
    ''' MapDataReaderToObject reads, are written neither here nor in Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_AccountingPackage, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try


            Dim strSQLString As String
            strSQLString = "Update AccountingPackages Set EntityID = " & obj.EntityID.ToString & ", Name = " & WC_Data.GetStringSQLValue(obj.Name) & ", PackageType = " & obj.PackageType.ToString & _
                      ", QB_ApplicationDirectory = " & WC_Data.GetStringSQLValue(obj.QB_ApplicationDirectory) & ", QB_CompanyFile = " & WC_Data.GetStringSQLValue(obj.QB_CompanyFile) & _
                      ", MDGP_ConnectionString = " & WC_Data.GetStringSQLValue(obj.MDGP_ConnectionString) & ", Intacct_CustomerID = " & WC_Data.GetStringSQLValue(obj.Intacct_CustomerID, Int32.MaxValue) & _
                      ", Intacct_UserID = " & WC_Data.GetStringSQLValue(obj.Intacct_UserID, Int32.MaxValue) & ", Intacct_Password = " & WC_Data.GetStringSQLValue(obj.Intacct_Password, Int32.MaxValue) & _
                      ", QboToken = " & WC_Data.GetStringSQLValue(obj.QboToken) & ", QboTokenSecret = " & WC_Data.GetStringSQLValue(obj.QboTokenSecret) & _
                          ", AcquiredDate = " & WC_Data.GetDateSQLValue(obj.AcquiredDate) & ", QboCompanyId = " &
                          WC_Data.GetStringSQLValue(obj.QboCompanyId) &
                      " Where AccountingPackageID = " & obj.AccountingPackageID.ToString
            Dim objData As New WC_Data
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQLString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQLString)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only obj.AccountingPackageID is used; the rest of the object plays no part in the statement.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_AccountingPackage, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try


            Dim strSQLString As String
            strSQLString = "Delete From AccountingPackages Where AccountingPackageID = " & obj.AccountingPackageID.ToString
            Dim objData As New WC_Data
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQLString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQLString)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a whole list in one pass, sending each object to Insert, Update or Delete according
    ''' to its ObjectCollectionState, all on one shared connection.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_AccountingPackage))
        Dim objData As New WC_Data
        objData.Connection.Open()
        ' Every statement in the batch uses this one connection and transaction, so a failure on
        ' any object undoes the rows already written for earlier objects. Reads run at
        ' ReadUncommitted isolation.
        Dim objTran As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj In objCollection
                ' An ID of 0 marks an object that has never been stored, so it is forced to Added
                ' whatever its state was; for example, an ID-0 object marked Removed is inserted,
                ' not deleted.
                If obj.AccountingPackageID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any other state, such as Unchanged, match no case and are left
                ' untouched.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, objData.Connection, objTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, objData.Connection, objTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, objData.Connection, objTran)
                End Select
            Next
            objTran.Commit()

            ' States are reset only after Commit succeeds, so after a failed batch each object
            ' keeps the state that drove it. Removed objects are not taken out of the list here;
            ' they simply become Unchanged.
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The exception is handed to WC_SQLTransaction.RollBackTransaction together with the
            ' transaction rather than being rethrown in this method.
            WC_SQLTransaction.RollBackTransaction(objTran, ex)
        Finally
            ' Dispose runs after either commit or rollback, releasing the connection the whole
            ' batch shared.
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the rows whose IDs appear in AccountingPackageIDs, which WC_ListHelper joins into the
    ''' IN list. Rows come back in the database's order, not the order of the input list, and IDs
    ''' with no matching row are simply absent from the result.
    ''' </summary>
    Public Function GetAccountingPackagesList(ByVal AccountingPackageIDs As List(Of Integer)) As List(Of WelviNo.WC_AccountingPackage)
        Dim colReturn As New List(Of WelviNo.WC_AccountingPackage)
        Dim strSQL As String
        Dim objData As New WC_Data
        Try
            strSQL = "Select * From AccountingPackages Where AccountingPackageID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AccountingPackageIDs, False) & ")"
            objData.OpenDataReader(strSQL)
            Do While objData.DataReader.Read
                Dim obj As New WelviNo.WC_AccountingPackage
                Me.MapDataReaderToObject(objData.DataReader, obj)
                ' Records the freshly mapped values as the object's original values, before the
                ' object is returned to the caller.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colReturn.Add(obj)
            Loop
            objData.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try
        Return colReturn
    End Function

    ''' <summary>
    ''' If no row matches, the loop never runs and the caller receives the newly created, unmapped
    ''' object rather than Nothing.
    ''' </summary>
    Public Function GetAccountingPackage(ByVal AccountingPackageID As Integer) As WelviNo.WC_AccountingPackage
        Dim obj As New WelviNo.WC_AccountingPackage
        Dim strSQL As String
        Dim objData As New WC_Data
        Try
            strSQL = "Select Top 1 * From AccountingPackages Where AccountingPackageID = " & AccountingPackageID
            objData.OpenDataReader(strSQL)
            ' Top 1 limits the loop to at most one pass.
            Do While objData.DataReader.Read
                Me.MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop
            objData.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try
        Return obj
    End Function

    ''' <summary>
    ''' With IncludeNoneItem the list begins with a placeholder whose ID is 0 and whose Name is
    ''' NoneText; it is not given original values. Passed to Save, that placeholder would be
    ''' inserted, because an ID of 0 forces the Added state.
    ''' </summary>
    Public Function GetAllAccountingPackages(Optional ByVal IncludeNoneItem As Boolean = False, Optional ByVal NoneText As String = "None") As List(Of WelviNo.WC_AccountingPackage)
        Dim colReturn As New List(Of WelviNo.WC_AccountingPackage)
        Dim strSQL As String
        Dim objData As New WC_Data
        Try
            If IncludeNoneItem Then
                Dim obj As New WelviNo.WC_AccountingPackage
                obj.Name = NoneText
                obj.AccountingPackageID = 0
                colReturn.Add(obj)
            End If
            ' With no filter and no ORDER BY, every package comes back in the database's order,
            ' after the placeholder if one was added.
            strSQL = "Select * From AccountingPackages "
            objData.OpenDataReader(strSQL)
            Do While objData.DataReader.Read
                Dim obj As New WelviNo.WC_AccountingPackage
                Me.MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colReturn.Add(obj)
            Loop
            objData.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try
        Return colReturn
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a query selecting only some
    ''' columns still maps without error and leaves the other properties at their current values.
    ''' The method is Shared, so it needs no manager instance.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_AccountingPackage)
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then
            obj.AccountingPackageID = WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then
            obj.EntityID = WC_Data.GetDataReaderItemValue("EntityID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = WC_Data.GetDataReaderItemValue("Name", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PackageType", DataReader) = True Then
            obj.PackageType = WC_Data.GetDataReaderItemValue("PackageType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("QB_ApplicationDirectory", DataReader) = True Then
            obj.QB_ApplicationDirectory = WC_Data.GetDataReaderItemValue("QB_ApplicationDirectory", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("QB_CompanyFile", DataReader) = True Then
            obj.QB_CompanyFile = WC_Data.GetDataReaderItemValue("QB_CompanyFile", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MDGP_ConnectionString", DataReader) = True Then
            obj.MDGP_ConnectionString = WC_Data.GetDataReaderItemValue("MDGP_ConnectionString", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Intacct_CustomerID", DataReader) = True Then
            obj.Intacct_CustomerID = WC_Data.GetDataReaderItemValue("Intacct_CustomerID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Intacct_UserID", DataReader) = True Then
            obj.Intacct_UserID = WC_Data.GetDataReaderItemValue("Intacct_UserID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Intacct_Password", DataReader) = True Then
            obj.Intacct_Password = WC_Data.GetDataReaderItemValue("Intacct_Password", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then
            obj.PaymentTypeID = WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("QboToken", DataReader) = True Then
            obj.QboToken = WC_Data.GetDataReaderItemValue("QboToken", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("QboTokenSecret", DataReader) = True Then
            obj.QboTokenSecret = WC_Data.GetDataReaderItemValue("QboTokenSecret", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("QboCompanyId", DataReader) = True Then
            obj.QboCompanyId = WC_Data.GetDataReaderItemValue("QboCompanyId", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AcquiredDate", DataReader) = True Then
            obj.AcquiredDate = WC_Data.GetDataReaderItemValue("AcquiredDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = WC_Data.GetDataReaderItemValue("ItemNum", DataReader)
        End If
    End Sub
#End Region


#Region "Logic Methods"
    Public Function TestAccountingPackageConnection(ByVal AccountingPackageType As WC_AccountingPackage.AccountingPackageType, Optional ByVal QB_ApplicationDirectory As String = "", Optional ByVal QB_CompanyFile As String = "", Optional ByVal MDGP_ConnectionString As String = "") As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Builds a two-column table, Name then AccountingPackageID, for binding to a list, with a none
    ''' row carrying ID 0 as its first row.
    ''' </summary>
    Public Function GetAccountingPackagesList(Optional PackageType As Int32 = 0, Optional ByVal IncludeBlankRow As Boolean = True, Optional ByVal NoneText As String = "None") As DataTable
        Dim dtReturn As New DataTable
        Dim strSQL As String
        Try
            Dim objData As New WC_Data("")
            Dim objColName As New DataColumn("Name", GetType(String))
            Dim objColID As New DataColumn("AccountingPackageID", GetType(Integer))
            dtReturn.Columns.Add(objColName)
            dtReturn.Columns.Add(objColID)

            'add the none row
            Dim dr As DataRow = dtReturn.NewRow()
            ' The none row is added before Fill, so it stays first even though the query sorts by
            ' Name.
            dr(0) = NoneText
            dr(1) = 0
            dtReturn.Rows.Add(dr)
            Dim FilterPackageType = ""
            ' Zero or a negative PackageType means no filter; for example, PackageType = 3
            ' produces " Where PackageType = 3", and the sort is then applied within that type
            ' only.
            If PackageType > 0 Then
                FilterPackageType = " Where PackageType = " + PackageType.ToString()
            End If

            strSQL = "Select Name, AccountingPackageID From AccountingPackages " + FilterPackageType + " Order by Name"
            ' Fill appends the query's rows to the existing table, matching columns by name, so
            ' the selected columns must keep the names Name and AccountingPackageID.
            objData.GetDataAdapter(strSQL).Fill(dtReturn)
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return dtReturn

    End Function

    ''' <summary>
    ''' Returns True when at least one row has PackageType 2; the count is converted with CInt and
    ''' compared to zero, so one matching row is enough.
    ''' </summary>
    Public Function UsesMicrosoftDynamicsGPAccountingPackage() As Boolean
        Dim blnReturn As Boolean = False
        Try
            Dim objData As New WC_Data
            If CInt(objData.ExecuteScalarCommand("Select count(*) From AccountingPackages Where PackageType = 2", WC_Data.ExpectedType.NumberType)) > 0 Then blnReturn = True
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return blnReturn
    End Function

    ''' <summary>
    ''' Same count test as the method above, for rows with PackageType 1.
    ''' </summary>
    Public Function UsesQuickBooksAccountingPackage() As Boolean
        Dim blnReturn As Boolean = False
        Try
            Dim objData As New WC_Data
            If CInt(objData.ExecuteScalarCommand("Select count(*) From AccountingPackages Where PackageType = 1", WC_Data.ExpectedType.NumberType)) > 0 Then blnReturn = True
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return blnReturn
    End Function

    ''' <summary>
    ''' Same count test, for rows with PackageType 3.
    ''' </summary>
    Public Function UsesIntacctAccountingPackage() As Boolean
        Dim blnReturn As Boolean = False
        Try
            Dim objData As New WC_Data
            If CInt(objData.ExecuteScalarCommand("Select count(*) From AccountingPackages Where PackageType = 3", WC_Data.ExpectedType.NumberType)) > 0 Then blnReturn = True
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return blnReturn
    End Function

    ''' <summary>
    ''' Same count test for PackageType 4. Here Dispose sits in Finally, so the connection is
    ''' released even when the query throws, and any exception passes to the caller without a Catch.
    ''' </summary>
    Public Function UsesQuickBooksOnlineAccountingPackage() As Boolean
        Dim blnReturn As Boolean = False
        Dim objData As New WC_Data
        Try
            If CInt(objData.ExecuteScalarCommand("Select count(*) From AccountingPackages Where PackageType = 4", WC_Data.ExpectedType.NumberType)) > 0 Then _
                blnReturn = True
        Finally
            objData.Dispose()
        End Try
        Return blnReturn
    End Function

    ''' <summary>
    ''' Reads the package assigned to a revenue item from RevenueItems.AccountingPackageID; Top 1
    ''' picks a single row if several share the ItemNum. The scalar result is converted with CInt.
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForItemNum(ByVal ItemNum As Integer) As Integer
        Dim intReturn As Integer = 0
        Try
            Dim objData As New WC_Data
            intReturn = CInt(objData.ExecuteScalarCommand("Select top 1 AccountingPackageID From RevenueItems  Where itemNum = " & ItemNum.ToString, WC_Data.ExpectedType.NumberType))
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Reads the package assigned to a payment type from PaymentTypes, picking one row with Top 1.
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForPaymentTypeID(ByVal PaymentTypeID As Integer) As Integer
        Dim intReturn As Integer = 0
        Try
            Dim objData As New WC_Data
            intReturn = CInt(objData.ExecuteScalarCommand("Select top 1 AccountingPackageID From PaymentTypes  Where PaymentTypeID = " & PaymentTypeID.ToString, WC_Data.ExpectedType.NumberType))
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Reads the package assigned to an adjustment type from the AdjustmentType table, picking one
    ''' row with Top 1.
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForAdjustmentTypeID(ByVal AdjustmentTypeID As Integer) As Integer
        Dim intReturn As Integer = 0
        Try
            Dim objData As New WC_Data
            intReturn = CInt(objData.ExecuteScalarCommand("Select top 1 AccountingPackageID From AdjustmentType  Where AdjustmentTypeID = " & AdjustmentTypeID.ToString, WC_Data.ExpectedType.NumberType))
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return intReturn
    End Function

    ''' <summary>
    ''' Resolves the package through the adjustment's type: the join follows
    ''' Adjustments.AdjustmentTypeID to AdjustmentType and returns that type's AccountingPackageID.
    ''' The result therefore equals GetAccountingPackageIDForAdjustmentTypeID for the same type.
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForAdjustmentID(ByVal AdjustmentID As Integer) As Integer
        Dim intReturn As Integer = 0
        Try
            Dim objData As New WC_Data
            intReturn = CInt(objData.ExecuteScalarCommand("Select top 1 AdjustmentType.AccountingPackageID From Adjustments Inner Join AdjustmentType ON Adjustments.AdjustmentTypeID = AdjustmentType.AdjustmentTypeID  Where Adjustments.AdjustmentID = " & AdjustmentID.ToString, WC_Data.ExpectedType.NumberType))
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
        Return intReturn
    End Function

    'this just checks to see if the item's and paymentTypes's Accounting Packge match
    Public Shared Function AccountingPackageIDForItemNumAndPaymentTypeIDMatch(ByVal ItemNum As Integer, ByVal PaymentTypeID As Integer) As Boolean
        Dim blnReturn As Boolean = False
        Try
            ' Runs two separate lookups, each on its own connection. For example, if the item
            ' resolves to 5 and the payment type to 5 the result is True; if they resolve to 5 and
            ' 7 it is False.
            If GetAccountingPackageIDForItemNum(ItemNum) = GetAccountingPackageIDForPaymentTypeID(PaymentTypeID) Then blnReturn = True
        Catch ex As Exception
            Throw (ex)
        End Try

        Return blnReturn
    End Function

#End Region

End Class
