' Reads and writes rows of the Billing table for WC_Billing objects by building SQL text from each
' object's fields and running it through WC_Data. Insert, Update and Delete each take an optional
' connection and transaction, so Save can run a whole list inside one transaction and pick the
' operation for each object from its collection state. Read methods turn reader rows into objects
' through MapDataToObject. That method copies only the columns a query returned, so different
' SELECT shapes fill different properties. The recurring-invoice queries share
' GetBillingWhereClause, which uses GetAnchorMonths to expand a target month into every anchor
' month that would bill in it for each cycle. Audit records are written on insert and delete while
' WC_AuditManager.AuditBilling is on.
Imports WelviNo
Imports System.Data.SqlClient

''' <summary>
''' ConnectionString, used by UpdateARBBillingInfo, is reached through Me but is not declared in
''' this class, so it comes from WC_DataManagerBase.
''' </summary>
Public Class WC_BillingManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Stamps the creation time, change time and user onto obj, writes every column as a new row,
    ''' and stores the new key back into obj.BillingID. The audit runs after the insert because it
    ''' is keyed on that BillingID. When a connection is passed, the transaction must be passed with
    ''' it; both the insert and the audit then run on that pair.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Billing, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' The two stamps come from separate Now calls and are written back into obj. The caller's
        ' object therefore holds the same values that go into DateCreated and DateChanged.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = CType(WC_ApplicationManager.ApplicationInstance.WC_Username, String)
        ' Read once up front because both audit branches below need the same user number.
        Dim UserNum As Integer = CType(WC_ApplicationManager.ApplicationInstance.WC_UserNum, Integer)
        Dim objAuditManager As New WC_AuditManager

        Try
            Dim strSQL As String = ""
            ' The column list here and the VALUES list below are matched by position only. Any
            ' column added, removed or moved must change at the same place in both lists, or
            ' values land in the wrong columns.
            strSQL = "Insert Into Billing(ProfileID, AnchorMonth, AnchorDay, StartingYear, RevenueItem, ItemNum, "
            strSQL += "Quantity, UnitPrice, BasePrice, FlatFee, BillingCycle, "
            strSQL += "AmountPerCycle, YearlyAmount, Notes, DateCreated, DateChanged, "
            strSQL += "ChangedBy, SoldBy, Taxable, Descr, Options, "
            strSQL += "Attention, InvoiceSeparately, BillManually, ServicePeriod_StartPeriodDay, ServicePeriod_EndPeriodDay, "
            strSQL += "ApplyDateDay, Inactive, DateInactive, BillingExpires, BillingExpireDate, "
            strSQL += "Contract, FairShare, PledgeID, BTName, BTAddress1, "
            strSQL += "BTAddress2, BTCity, BTState, BTZip, BTZipExt, "
            strSQL += "STName, STAddress1, STAddress2, STCity, STState, "
            strSQL += "STZip, STZipExt, CommunicateWithProfileID, IsARB, ARBID, PreTaxAmount, TaxAmount)"
            ' Formatting follows the property type. Integer and double fields go in through
            ' ToString. Text goes through GetStringSQLValue, flags through GetBooleanSQLValue, and
            ' dates through GetDateSQLValue. DateCreated and DateChanged use the WithTime variant,
            ' so only they keep the time of day.
            strSQL += "VALUES(" & obj.ProfileID.ToString() & ", " & obj.AnchorMonth.ToString() & ", " & obj.AnchorDay.ToString() & ", " & obj.StartingYear.ToString() & ", " & WC_Data.GetStringSQLValue(obj.RevenueItem) & ", " & obj.ItemNum.ToString() & ", "
            strSQL += "" & obj.Quantity.ToString() & ", " & obj.UnitPrice.ToString() & ", " & obj.BasePrice.ToString() & ", " & obj.FlatFee.ToString() & ", " & WC_Data.GetStringSQLValue(obj.BillingCycle) & ", "
            strSQL += "" & obj.AmountPerCycle.ToString() & ", " & obj.YearlyAmount.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", "
            strSQL += "" & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & obj.SoldBy.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & WC_Data.GetStringSQLValue(obj.Options) & ", "
            strSQL += "" & WC_Data.GetStringSQLValue(obj.Attention) & ", " & WC_Data.GetBooleanSQLValue(obj.InvoiceSeparately) & ", " & WC_Data.GetBooleanSQLValue(obj.BillManually) & ", " & obj.ServicePeriod_StartPeriodDay.ToString() & ", " & obj.ServicePeriod_EndPeriodDay.ToString() & ", "
            strSQL += "" & obj.ApplyDateDay.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", " & WC_Data.GetBooleanSQLValue(obj.BillingExpires) & ", " & WC_Data.GetDateSQLValue(obj.BillingExpireDate) & ", "
            strSQL += "" & WC_Data.GetStringSQLValue(obj.Contract) & ", " & obj.FairShare.ToString() & ", " & obj.PledgeID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.BTName) & ", " & WC_Data.GetStringSQLValue(obj.BTAddress1) & ", "
            strSQL += "" & WC_Data.GetStringSQLValue(obj.BTAddress2) & ", " & WC_Data.GetStringSQLValue(obj.BTCity) & ", " & WC_Data.GetStringSQLValue(obj.BTState) & ", " & WC_Data.GetStringSQLValue(obj.BTZip) & ", " & WC_Data.GetStringSQLValue(obj.BTZipExt) & ", "
            strSQL += "" & WC_Data.GetStringSQLValue(obj.STName) & ", " & WC_Data.GetStringSQLValue(obj.STAddress1) & ", " & WC_Data.GetStringSQLValue(obj.STAddress2) & ", " & WC_Data.GetStringSQLValue(obj.STCity) & ", " & WC_Data.GetStringSQLValue(obj.STState) & ", "
            strSQL += "" & WC_Data.GetStringSQLValue(obj.STZip) & ", " & WC_Data.GetStringSQLValue(obj.STZipExt) & ", " & obj.CommunicateWithProfileID.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.IsARB) & ", " & obj.ARBID.ToString() & ", " & obj.PreTaxAmount.ToString() & ", " & obj.TaxAmount.ToString() & ")"

            Dim objData As New WC_Data
            ' A passed connection means the caller owns the transaction. Both the insert and its
            ' audit records then go through that connection and transaction, so they commit or
            ' roll back together.
            If TransactionConnection IsNot Nothing Then
                ' ExecuteInsertCommand's return value becomes the object's key. The audit call
                ' right after it depends on that key being set.
                obj.BillingID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
                If WC_AuditManager.AuditBilling() Then
                    objAuditManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Insert, "Billing", "BillingID", obj.BillingID, "", UserNum, TransactionConnection, TransactionObject)
                End If
            Else
                ' Without a connection, the insert and the audit each run on their own WC_Data
                ' defaults, so they are not tied together.
                obj.BillingID = objData.ExecuteInsertCommand(strSQL)
                If WC_AuditManager.AuditBilling() Then
                    objAuditManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Insert, "Billing", "BillingID", obj.BillingID, "", UserNum)
                End If
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose BillingID matches obj. DateCreated is included, so
    ''' obj must carry the value it was loaded with, or the stored creation date is replaced. No
    ''' audit record is written here, unlike Insert and Delete.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Billing, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' Only the change stamp and user are refreshed. Everything else is taken from obj exactly
        ' as it stands.
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = CType(WC_ApplicationManager.ApplicationInstance.WC_Username, String)


        Try
            Dim strSQL As String = ""
            strSQL = "Update Billing Set ProfileID = " & obj.ProfileID.ToString() & ", AnchorMonth = " & obj.AnchorMonth.ToString() & ", AnchorDay = " & obj.AnchorDay.ToString() & ", StartingYear = " & obj.StartingYear.ToString() & ", RevenueItem = " & WC_Data.GetStringSQLValue(obj.RevenueItem) & ", "
            strSQL += "ItemNum = " & obj.ItemNum.ToString() & ", Quantity = " & obj.Quantity.ToString() & ", UnitPrice = " & obj.UnitPrice.ToString() & ", BasePrice = " & obj.BasePrice.ToString() & ", FlatFee = " & obj.FlatFee.ToString() & ", "
            strSQL += "BillingCycle = " & WC_Data.GetStringSQLValue(obj.BillingCycle) & ", AmountPerCycle = " & obj.AmountPerCycle.ToString() & ", YearlyAmount = " & obj.YearlyAmount.ToString() & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", "
            strSQL += "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", SoldBy = " & obj.SoldBy.ToString() & ", Taxable = " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", "
            strSQL += "Options = " & WC_Data.GetStringSQLValue(obj.Options) & ", Attention = " & WC_Data.GetStringSQLValue(obj.Attention) & ", InvoiceSeparately = " & WC_Data.GetBooleanSQLValue(obj.InvoiceSeparately) & ", BillManually = " & WC_Data.GetBooleanSQLValue(obj.BillManually) & ", ServicePeriod_StartPeriodDay = " & obj.ServicePeriod_StartPeriodDay.ToString() & ", "
            strSQL += "ServicePeriod_EndPeriodDay = " & obj.ServicePeriod_EndPeriodDay.ToString() & ", ApplyDateDay = " & obj.ApplyDateDay.ToString() & ", Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", DateInactive = " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", BillingExpires = " & WC_Data.GetBooleanSQLValue(obj.BillingExpires) & ", "
            strSQL += "BillingExpireDate = " & WC_Data.GetDateSQLValue(obj.BillingExpireDate) & ", Contract = " & WC_Data.GetStringSQLValue(obj.Contract) & ", FairShare = " & obj.FairShare.ToString() & ", PledgeID = " & obj.PledgeID.ToString() & ", BTName = " & WC_Data.GetStringSQLValue(obj.BTName) & ", "
            strSQL += "BTAddress1 = " & WC_Data.GetStringSQLValue(obj.BTAddress1) & ", BTAddress2 = " & WC_Data.GetStringSQLValue(obj.BTAddress2) & ", BTCity = " & WC_Data.GetStringSQLValue(obj.BTCity) & ", BTState = " & WC_Data.GetStringSQLValue(obj.BTState) & ", BTZip = " & WC_Data.GetStringSQLValue(obj.BTZip) & ", "
            strSQL += "BTZipExt = " & WC_Data.GetStringSQLValue(obj.BTZipExt) & ", STName = " & WC_Data.GetStringSQLValue(obj.STName) & ", STAddress1 = " & WC_Data.GetStringSQLValue(obj.STAddress1) & ", STAddress2 = " & WC_Data.GetStringSQLValue(obj.STAddress2) & ", STCity = " & WC_Data.GetStringSQLValue(obj.STCity) & ", "
            strSQL += "STState = " & WC_Data.GetStringSQLValue(obj.STState) & ", STZip = " & WC_Data.GetStringSQLValue(obj.STZip) & ", STZipExt = " & WC_Data.GetStringSQLValue(obj.STZipExt) & ", CommunicateWithProfileID = " & obj.CommunicateWithProfileID.ToString() & ", IsARB = " & WC_Data.GetBooleanSQLValue(obj.IsARB) & ", "
            strSQL += "ARBID = " & obj.ARBID.ToString() & ", PreTaxAmount = " & obj.PreTaxAmount.ToString() & ", TaxAmount = " & obj.TaxAmount.ToString()
            ' The key goes in last, after the SET list. Every field above is written even if it
            ' did not change.
            strSQL += " Where BillingID = " & obj.BillingID.ToString()

            Dim objData As New WC_Data
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Marks one billing as ARB-linked by setting its ARBID and forcing IsARB to 1. Other columns
    ''' are untouched, and DateChanged and ChangedBy are not restamped. Unlike Insert and Update,
    ''' its WC_Data is built from the inherited ConnectionString.
    ''' </summary>
    Public Sub UpdateARBBillingInfo(ByVal intARBID As Integer, ByVal intBillingID As Integer, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "UPDATE Billing SET ARBID = " & intARBID.ToString() & ", IsARB = 1 WHERE BillingID = " & intBillingID.ToString()
            Dim objData As New WC_Data(Me.ConnectionString)
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row for obj.BillingID. The audit is written before the delete, so it records the
    ''' object as it was, and in the transactional branch both happen inside the same transaction.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Billing, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From Billing Where BillingID = " & obj.BillingID.ToString()
            Dim objData As New WC_Data
            Dim UserNum As Integer = CInt(WC_ApplicationManager.ApplicationInstance.WC_UserNum)
            Dim objAuditManager As New WC_AuditManager
            If TransactionConnection IsNot Nothing Then
                ' The audit switch is read once per branch. The delete itself runs whether or not
                ' auditing is enabled.
                If WC_AuditManager.AuditBilling Then
                    objAuditManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Delete, "Billing", "BillingID", obj.BillingID, "", UserNum, TransactionConnection, TransactionObject)
                End If
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                If WC_AuditManager.AuditBilling Then
                    objAuditManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Delete, "Billing", "BillingID", obj.BillingID, "", UserNum)
                End If
                objData.ExecuteDeleteCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens one connection and transaction and sends each object to Insert, Update or Delete
    ''' according to its ObjectCollectionState. Objects in any other state, such as Unchanged, fall
    ''' through the Select Case and are not touched. After a failure, objects keep their states, and
    ''' Insert calls that already ran leave their new BillingID values on those objects.
    ''' </summary>
    Public Sub Save(ByVal objCollection As System.Collections.Generic.List(Of WC_Billing))
        Dim objData As New WC_Data

        objData.Connection.Open()
        ' The transaction uses ReadUncommitted isolation, and all three operations share it
        ' through objData.Connection.
        Dim TransactionObject As SqlTransaction = objData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_Billing In objCollection
                ' A zero BillingID overrides whatever state the object carried. For example, an
                ' object with BillingID 0 marked Removed or Modified is inserted, because there is
                ' no row to update or delete.
                If obj.BillingID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, TransactionObject)
                End Select

            Next
            ' Commit happens only after every object has been processed. An exception from any
            ' single object skips straight to the rollback.
            TransactionObject.Commit()

            ' States are reset only after a successful commit, so a failed save leaves them as
            ' they were for a retry. Removed objects are reset as well and stay in the caller's
            ' list.
            For Each obj As WC_Billing In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Rolling back and handling ex are left to WC_SQLTransaction. This method does not
            ' rethrow on its own.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)

        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets Inactive and stamps DateInactive with the server's GetDate() for every positive ID in
    ''' the list, in one statement. A list that is Nothing, or has no ID above zero, runs nothing.
    ''' TransactionConnection and TransactionObject are not parameters here, so they are resolved
    ''' from outside this method.
    ''' </summary>
    Sub InactivateBillings(ByVal BillingIds As List(Of Integer))
        If BillingIds IsNot Nothing AndAlso BillingIds.Where(Function(x) x > 0).Any Then
            Dim strSQL As String = "UPDATE Billing SET Inactive = 1, DateInactive = GetDate() WHERE BillingID in ({0})"
            ' The same filter as in the guard is applied again when joining. For example, {0, 5,
            ' -2, 7} becomes "WHERE BillingID in (5,7)".
            strSQL = String.Format(strSQL, String.Join(",", BillingIds.Where(Function(x) x > 0).ToArray))
            Dim objData As New WC_Data
            Try
                If TransactionConnection IsNot Nothing Then
                    objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    objData.ExecuteUpdateCommand(strSQL)
                End If
            Finally
                ' Finally disposes the data layer even when the update throws.
                objData.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads full billings for the given IDs, adding DuesType from RevenueItems. An empty list
    ''' returns an empty collection without querying. A list of Nothing fails on Count.
    ''' </summary>
    Public Function GetBillingList(ByVal BillingIDs As List(Of Integer)) As List(Of WC_Billing)
        Dim objBillingCollection As New List(Of WC_Billing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            If BillingIDs.Count > 0 Then
                ' The left join keeps billings whose ItemNum has no RevenueItems row. ISNULL turns
                ' their missing DuesType into 0, which MapDataToObject reads as False.
                Dim strSQL As String = "Select Billing.*, ISNULL(RevenueItems.DuesType, 0) as DuesType From Billing Left Outer Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum Where BillingID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(BillingIDs, False) & ")"
                objData.OpenDataReader(strSQL)
                While objData.DataReader.Read
                    ' A fresh object is created for each row, so no values carry over between
                    ' rows.
                    Dim objBilling As New WC_Billing
                    MapDataToObject(objData.DataReader, objBilling)
                    'Need to use this line to reset the ObjectCollectionState to Saved
                    objBilling.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objBillingCollection.Add(objBilling)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objBillingCollection
    End Function

    ''' <summary>
    ''' Loads billings for the given IDs together with the profile's ASF as ProfileASF. The inner
    ''' joins drop any billing whose ProfileID or ItemNum has no matching row. Unlike
    ''' GetBillingList, there is no empty-list check before the query is sent.
    ''' </summary>
    Public Function GetBillingListExtended(ByVal BillingIDs As List(Of Integer)) As List(Of WC_Billing)
        Dim objBillingCollection As New List(Of WC_Billing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "Select RevenueItems.ItemName, Billing.*, Profile.ASF as ProfileASF From Billing Inner Join [Profile] On Billing.ProfileID = Profile.ProfileID Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum Where BillingID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(BillingIDs, False) & ")"
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                Dim objBilling As New WC_Billing
                MapDataToObject(objData.DataReader, objBilling)
                'Need to use this line to reset the ObjectCollectionState to Saved
                objBilling.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objBillingCollection.Add(objBilling)
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objBillingCollection
    End Function

    ''' <summary>
    ''' Gets a single Belbenix_Billing object matching the provided ARBID
    ''' </summary>
    ''' <param name="ARBid">The ARBID to search for</param>
    ''' <returns>Belbenix_Billing object if found; otherwise returns an empty WC_Billing object</returns>
    ''' <remarks>Does not find Inactive billings</remarks>
    Public Function GetBillingFromARBID(ByVal ARBid As Integer) As WC_Billing
        ' All matching rows are mapped into the same object, so when more than one active ARB
        ' billing shares this ARBID, the last row read wins.
        Dim objBilling As New WC_Billing
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            'check for any active billings in the billing table that have this ARB ID
            Dim strSQL As String = "Select * From Billing Where ARBID = " & ARBid.ToString & " and IsARB = 1 and Inactive = 0"

            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                MapDataToObject(objData.DataReader, objBilling)
                'Need to use this line to reset the ObjectCollectionState to Saved
                objBilling.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objBilling
    End Function

    ''' <summary>
    ''' Works in two passes. It first collects the IDs of billings that are active, have started by
    ''' the current year, and have not expired before the first of this month. It then hands those
    ''' IDs to GetBillingList to load the full rows with DuesType.
    ''' </summary>
    Public Function GetAllActiveBillings() As List(Of WC_Billing)
        Dim objBillingCollection As New List(Of WC_Billing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            ' Expiry is compared with the first day of the current month, not today. On the 20th,
            ' a billing that expired on the 5th of the same month still counts as active.
            Dim currentDate As Date = New Date(Date.Today.Year, Date.Today.Month, 1)

            Dim BillingIDs As New List(Of Integer)

            Dim strSQL As String = "Select BillingID From Billing Where (Billing.Inactive = 0) AND (Billing.StartingYear <= " & currentDate.Year.ToString() & ") AND (Billing.BillingExpires = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >=  " & WC_Data.GetDateSQLValue(currentDate) & "))"
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                BillingIDs.Add(objData.DataReader.GetInt32(0))
            End While
            objData.CloseDataReader()

            ' GetBillingList opens its own data layer. The reader here is already closed, so the
            ' two do not overlap.
            objBillingCollection = GetBillingList(BillingIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objBillingCollection
    End Function

    ''' <summary>
    ''' Has the same shape as GetAllActiveBillings but is limited to one profile and has no
    ''' StartingYear test. Billings whose StartingYear is still in the future are therefore
    ''' included.
    ''' </summary>
    Public Function GetAllActiveBillingsRegardlessOfStartingYear(ByVal ProfileID As Integer) As List(Of WC_Billing)
        Dim currentDate As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        Dim strSQL As String = "Select BillingID From Billing Where (Billing.ProfileID = " & ProfileID.ToString & ") AND (Billing.Inactive = 0) AND (Billing.BillingExpires = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >=  " & WC_Data.GetDateSQLValue(currentDate) & "))"
        Dim objBillingCollection As New List(Of WC_Billing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            Dim BillingIDs As New List(Of Integer)
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                BillingIDs.Add(objData.DataReader.GetInt32(0))
            End While
            objData.CloseDataReader()
            objBillingCollection = GetBillingList(BillingIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objBillingCollection
    End Function

    ''' <summary>
    ''' Counts active, unexpired billings for a profile and returns whether there are any. DuesTypes
    ''' left as Nothing applies no dues filter. True keeps only DuesType 1, and False keeps only
    ''' DuesType 0.
    ''' </summary>
    Public Function HasAnyActiveBillingsRegardlessOfStartingYear(ByVal ProfileID As Integer, Optional ByVal DuesTypes As Boolean? = Nothing) As Boolean
        Dim HasBillings As Boolean = False
        Dim currentDate As Date = New Date(Date.Today.Year, Date.Today.Month, 1)

        Dim strSelect As String = "Select count(*) as count"
        Dim strSQLFrom As String = " FROM Billing"
        Dim strSQLWhere As String = String.Format(" Where (Billing.ProfileID = {0}) AND (Billing.Inactive = 0) AND (Billing.BillingExpires = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >=  {1}))", ProfileID.ToString, WC_Data.GetDateSQLValue(currentDate))

        If DuesTypes.HasValue Then
            ' The join is added only when a dues filter is requested. The WHERE test on
            ' RevenueItems.DuesType then excludes billings with no RevenueItems match, because
            ' their DuesType is NULL.
            strSQLFrom &= " Left Outer Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum "
            strSQLWhere &= " AND RevenueItems.DuesType = " & If(DuesTypes.Value, 1, 0)
        End If

        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try


            ' The count arrives as a scalar, and any value above zero means true.
            HasBillings = CInt(objData.ExecuteScalarCommand(strSelect & strSQLFrom & strSQLWhere, WC_Data.ExpectedType.NumberType)) > 0
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return HasBillings
    End Function

    ''' <summary>
    ''' Returns the non-ARB billings on active profiles that are due in AnchorMonth of ApplyYear,
    ''' optionally limited to one item number (0 means any). The SQL selects by cycle and anchor
    ''' month. A second pass then removes billings that start later in the same year.
    ''' </summary>
    Public Function GetRecurringInvoices(ByRef AnchorMonth As Integer, ByRef ApplyYear As Integer, ByRef RevenueItemID As Integer) As List(Of WC_Billing)
        Dim objBillingCollection As New List(Of WC_Billing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim strApplyDate As String = AnchorMonth.ToString() + "/1/" + ApplyYear.ToString()
        Try
            ' The inner join to Profile is required because the WHERE clause from
            ' GetBillingWhereClause tests Profile.Inactive. The joins also supply ItemName and
            ' ProfileASF.
            Dim strSQL As String = "Select RevenueItems.ItemName, Billing.*, Profile.ASF as ProfileASF From Billing Inner Join [Profile] On Billing.ProfileID = Profile.ProfileID Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum "

            strSQL &= GetBillingWhereClause(AnchorMonth, ApplyYear, RevenueItemID)
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                Dim objBilling As New WC_Billing
                MapDataToObject(objData.DataReader, objBilling)
                'Need to use this line to reset the ObjectCollectionState to Saved
                objBilling.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objBillingCollection.Add(objBilling)
            End While

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Dim objNewCollection As New List(Of WC_Billing)
        For Each objBilling In objBillingCollection
            ' The SQL allows any anchor month in the cycle, even ones later than the target month.
            ' If a billing starts in ApplyYear itself, those later months have not come yet. For
            ' example, with month 3 of year Y, a monthly billing with StartingYear Y and
            ' AnchorMonth 5 matches the IN list but is dropped here.
            If objBilling.StartingYear = ApplyYear And objBilling.AnchorMonth > AnchorMonth Then
                'do not include this item
            Else
                objNewCollection.Add(objBilling)
            End If
        Next
        Return objNewCollection
    End Function

    ''' <summary>
    ''' Checks to see if the supplied in objBilling has already been run within the given month for the given profile
    ''' </summary>
    ''' <param name="objBilling">The billing to check</param>
    ''' <param name="applyDate">The date of the month to check</param>
    ''' <returns>True if exists and False otherwise</returns>
    Public Function IsBillingItemAlreadyRun(ByRef objBilling As WC_Billing, ByRef applyDate As DateTime, ByRef IncludeManualInvoicesInDuplicateChecker As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Boolean
        ' Counts invoice lines for the billing's profile whose ServicePeriod_EndPeriod falls on or
        ' after applyDate. The method returns true when that count is above zero. When
        ' TransactionConnection is given, it builds its own WC_Data from that connection's string
        ' instead of using the connection itself.
        Dim intCount As Integer = 0
        Dim objData As WC_Data
        If TransactionConnection IsNot Nothing Then
            objData = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objData = New WC_Data
        End If

        'Make sure billing item has not already been run for this month for this profile
        Try
            Dim strSQL As String = ""
            strSQL = "Select Count(Invoice.InvoiceNum) From InvoiceLineItem Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where ProfileID = " & WC_Data.GetStringSQLValue(objBilling.ProfileID.ToString())
            ' With manual invoices included, the match is by ItemNum, so lines for that revenue
            ' item count even if no billing created them. Otherwise only lines carrying this
            ' BillingID count.
            If IncludeManualInvoicesInDuplicateChecker Then
                strSQL &= " And InvoiceLineItem.ItemNum = " & WC_Data.GetStringSQLValue(objBilling.ItemNum.ToString())
            Else
                strSQL &= " And InvoiceLineItem.BillingID = " & WC_Data.GetStringSQLValue(objBilling.BillingID.ToString())
            End If
            ' The date is sent as an MM/dd/yyyy string literal, so the comparison relies on the
            ' server parsing that format.
            strSQL &= " And ServicePeriod_EndPeriod >= " & WC_Data.GetStringSQLValue(applyDate.ToString("MM/dd/yyyy"))
            objData.OpenDataReader(strSQL)
            ' COUNT returns one row. A NULL there leaves intCount at 0, and the method returns
            ' false.
            While objData.DataReader.Read
                If (Not objData.DataReader.IsDBNull(0)) Then
                    intCount = objData.DataReader.GetInt32(0)
                End If
            End While
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return intCount > 0

    End Function

    ''' <summary>
    ''' Returns the list of billing ids for the given profile and item num that have already been run in the given month
    ''' </summary>
    ''' <param name="objBilling">The billing to check</param>
    ''' <param name="applyDate">The date of the month to check</param>
    ''' <returns>The list of billing ids that have already been run</returns>
    Public Function GetAlreadyRunBillingAndInvoices(ByRef objBilling As WC_Billing, ByRef applyDate As DateTime, ByRef applyEndDate As DateTime, ByRef IncludeManualInvoicesInDuplicateChecker As Boolean, Optional ByRef alreadyRunInvoices As List(Of Integer) = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As List(Of Integer)
        ' Returns the BillingID of each matching invoice line. The same ID appears once per line,
        ' so duplicates are possible. When alreadyRunInvoices is supplied, the matching InvoiceNum
        ' is appended at the same position, and the caller's existing entries are kept. The
        ' filters are the same profile, end-period and BillingID/ItemNum rules as
        ' IsBillingItemAlreadyRun.
        Dim lstBillings As New List(Of Integer)
        Dim objData As WC_Data
        If TransactionConnection IsNot Nothing Then
            objData = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objData = New WC_Data
        End If
        'Make sure billing item has not already been run for this month for this profile
        Try
            Dim strSQL As String = "Select InvoiceLineItem.BillingID, InvoiceLineItem.InvoiceNum From InvoiceLineItem Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where ProfileID = " & objBilling.ProfileID.ToString()

            'We will ignore the Start Period from the service period for already run checker.
            'We need to get that History as part of a Recurring With a start and end period but the result should be the same.
            strSQL &= " And ServicePeriod_EndPeriod >= " & WC_Data.GetStringSQLValue(applyDate.ToString("MM/dd/yyyy"))

            If IncludeManualInvoicesInDuplicateChecker = False Then
                strSQL &= " And InvoiceLineItem.BillingID = " & objBilling.BillingID.ToString
            Else
                strSQL &= " And InvoiceLineItem.ItemNum = " & objBilling.ItemNum.ToString
            End If

            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                ' Lines with a NULL BillingID are skipped completely. In ItemNum mode, manual
                ' lines without a billing therefore add nothing to either list, including their
                ' invoice numbers.
                If (Not objData.DataReader.IsDBNull(0)) Then
                    lstBillings.Add(objData.DataReader.GetInt32(0))
                    If alreadyRunInvoices IsNot Nothing Then
                        alreadyRunInvoices.Add(objData.DataReader.GetInt32(1))
                    End If

                End If
            End While
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return lstBillings
    End Function

    ''' <summary>
    ''' Finds other billings for the same profile and RevenueItem text that the same recurring run
    ''' would also select. The billing's own AnchorMonth is used as the target month, and the
    ''' billing itself is excluded by its BillingID.
    ''' </summary>
    Public Function GetDuplicateBillingIDs(ByRef objBilling As WC_Billing, ByRef applyYear As Integer, ByRef revenueItemID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As List(Of Integer)
        Dim objData As WC_Data
        If TransactionConnection IsNot Nothing Then
            objData = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objData = New WC_Data
        End If
        Dim lstBillings As New List(Of Integer)
        Try
            ' The WHERE clause tests Profile.Inactive = 0, so rows that find no profile through
            ' the left join are still filtered out. NOLOCK reads do not wait on open transactions.
            Dim strSQL As String = "Select BillingID From Billing WITH(NOLOCK) LEFT JOIN [Profile] WITH(NOLOCK) on Billing.ProfileID = Profile.ProfileID " & GetBillingWhereClause(objBilling.AnchorMonth, applyYear, revenueItemID)
            strSQL &= " and (Billing.RevenueItem = " & WC_Data.GetStringSQLValue(objBilling.RevenueItem) & " and Billing.ProfileID = " & WC_Data.GetStringSQLValue(objBilling.ProfileID) & ")"
            strSQL &= " and BillingID <> " & objBilling.BillingID.ToString

            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                If (Not objData.DataReader.IsDBNull(0)) Then
                    lstBillings.Add(objData.DataReader.GetInt32(0))
                End If
            End While
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return lstBillings
    End Function

    ''' <summary>
    ''' Returns every anchor month from 1 to 12 that differs from the target month by a whole number
    ''' of cycles, so a billing anchored in any of them falls due in the target month. The target
    ''' month comes first, then the later months in ascending order, then the earlier months in
    ''' descending order. For example, Every 6 Months with 8 gives 8, 2, and Every 3 Months with 5
    ''' gives 5, 8, 11, 2. Every Month with 1 gives 1 through 12.
    ''' </summary>
    Private Function GetAnchorMonths(ByVal sBillingCycle As String, ByVal iMonthToRunBillingsFor As Integer) As ArrayList
        Dim arrAnchorMonths As New ArrayList
        Select Case sBillingCycle
            ' A yearly billing is due only in its own anchor month.
            Case "Every 12 Months"

                arrAnchorMonths.Add(iMonthToRunBillingsFor)
            Case "Every 6 Months"

                arrAnchorMonths.Add(iMonthToRunBillingsFor)
                If (iMonthToRunBillingsFor + 6) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 6)
                End If
                If (iMonthToRunBillingsFor - 6) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 6)
                End If
            Case "Every 3 Months"

                arrAnchorMonths.Add(iMonthToRunBillingsFor)
                If (iMonthToRunBillingsFor + 3) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 3)
                End If
                If (iMonthToRunBillingsFor + 6) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 6)
                End If
                If (iMonthToRunBillingsFor + 9) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 9)
                End If

                If (iMonthToRunBillingsFor - 3) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 3)
                End If
                If (iMonthToRunBillingsFor - 6) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 6)
                End If
                If (iMonthToRunBillingsFor - 9) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 9)
                End If
            Case "Every Month"

                arrAnchorMonths.Add(iMonthToRunBillingsFor)
                If (iMonthToRunBillingsFor + 1) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 1)
                End If
                If (iMonthToRunBillingsFor + 2) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 2)
                End If
                If (iMonthToRunBillingsFor + 3) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 3)
                End If
                If (iMonthToRunBillingsFor + 4) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 4)
                End If
                If (iMonthToRunBillingsFor + 5) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 5)
                End If
                If (iMonthToRunBillingsFor + 6) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 6)
                End If
                If (iMonthToRunBillingsFor + 7) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 7)
                End If
                If (iMonthToRunBillingsFor + 8) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 8)
                End If
                If (iMonthToRunBillingsFor + 9) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 9)
                End If
                If (iMonthToRunBillingsFor + 10) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 10)
                End If
                If (iMonthToRunBillingsFor + 11) <= 12 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor + 11)
                End If

                If (iMonthToRunBillingsFor - 1) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 1)
                End If
                If (iMonthToRunBillingsFor - 2) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 2)
                End If
                If (iMonthToRunBillingsFor - 3) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 3)
                End If
                If (iMonthToRunBillingsFor - 4) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 4)
                End If
                If (iMonthToRunBillingsFor - 5) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 5)
                End If
                If (iMonthToRunBillingsFor - 6) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 6)
                End If
                If (iMonthToRunBillingsFor - 7) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 7)
                End If
                If (iMonthToRunBillingsFor - 8) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 8)
                End If
                If (iMonthToRunBillingsFor - 9) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 9)
                End If
                If (iMonthToRunBillingsFor - 10) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 10)
                End If
                If (iMonthToRunBillingsFor - 11) >= 1 Then
                    arrAnchorMonths.Add(iMonthToRunBillingsFor - 11)
                End If
            Case Else
                ' An unknown cycle name yields the single month 0. No anchor month matches 0, so
                ' that cycle selects nothing. The callers in this class pass only the four names
                ' above.
                arrAnchorMonths.Add(0)
        End Select
        Return arrAnchorMonths
    End Function

    ''' <summary>
    ''' Builds the WHERE clause shared by GetRecurringInvoices and GetDuplicateBillingIDs. The
    ''' caller's FROM must include Profile, because the clause tests Profile.Inactive. Billings on
    ''' ARB are excluded, as are billings whose expire date falls before the first of the target
    ''' month. Each cycle adds an "IN" list of anchor months. For example, month 4 gives IN(4) for
    ''' yearly, IN(4,10) for six-monthly and IN(4,7,10,1) for quarterly.
    ''' </summary>
    Private Function GetBillingWhereClause(ByRef AnchorMonth As Integer, ByRef ApplyYear As Integer, ByRef RevenueItemID As Integer) As String
        Dim strType12 As String = ""
        Dim strType6 As String = ""
        Dim strType3 As String = ""
        Dim strType1 As String = ""
        ' The month is not zero-padded, so month 4 of year Y becomes "4/01/Y". This string is used
        ' only for the expiry comparison.
        Dim strApplyDate As String = AnchorMonth.ToString() + "/01/" + ApplyYear.ToString()

        For Each aMonth As Integer In GetAnchorMonths("Every 12 Months", AnchorMonth)
            ' The first month opens the clause with its "IN(" prefix, and later months are
            ' appended with commas. The ")" added after the loop closes the list, which is never
            ' empty for these four cycle names.
            If strType12 = "" Then
                strType12 = " StartingYear <= " & ApplyYear.ToString & " AND BillingCycle = 'Every 12 Months' AND AnchorMonth IN(" & aMonth.ToString()
            Else
                strType12 &= "," & aMonth.ToString()
            End If
        Next
        strType12 &= ")"
        For Each aMonth As Integer In GetAnchorMonths("Every 6 Months", AnchorMonth)
            If strType6 = "" Then
                strType6 = " StartingYear <= " & ApplyYear.ToString & " AND BillingCycle = 'Every 6 Months' AND AnchorMonth IN(" & aMonth.ToString()
            Else
                strType6 &= "," & aMonth.ToString()
            End If
        Next
        strType6 &= ")"
        For Each aMonth As Integer In GetAnchorMonths("Every 3 Months", AnchorMonth)
            If strType3 = "" Then
                strType3 = " StartingYear <= " & ApplyYear.ToString & " AND BillingCycle = 'Every 3 Months' AND AnchorMonth IN(" & aMonth.ToString()
            Else
                strType3 &= "," & aMonth.ToString()
            End If
        Next
        strType3 &= ")"
        For Each aMonth As Integer In GetAnchorMonths("Every Month", AnchorMonth)
            If strType1 = "" Then
                strType1 = " StartingYear <= " & ApplyYear.ToString & " AND BillingCycle = 'Every Month' AND AnchorMonth IN(" & aMonth.ToString()
            Else
                strType1 &= "," & aMonth.ToString()
            End If
        Next
        strType1 &= ")"

        Dim strRevenueItem As String = ""
        ' A RevenueItemID of 0 means all items, so no item filter is appended.
        If RevenueItemID <> 0 Then
            strRevenueItem = " AND (Billing.ItemNum = " & RevenueItemID.ToString() & ")"
        End If

        ' The four cycle clauses are joined with OR inside one set of parentheses. A billing
        ' qualifies through its own cycle's anchor months, and all the base conditions must also
        ' hold.
        Return " Where (Profile.Inactive = 0) AND (Billing.Inactive = 0) AND (Billing.IsARB = 0) AND (Billing.StartingYear <= " & ApplyYear.ToString() & ") AND (Billing.BillingExpires = 0 OR (Billing.BillingExpires = 1 AND Billing.BillingExpireDate >= '" & strApplyDate & "')) AND (" & strType12 & " OR " & strType6 & " OR " & strType3 & " OR " & strType1 & ")" & strRevenueItem
    End Function

    ''' <summary>
    ''' Returns ARB billings whose ItemNum is in the list. A row qualifies if it is active, or if it
    ''' expires and its expire date has not yet passed by the server's clock. An inactive billing
    ''' with a future expire date is still returned. An empty list returns an empty result without
    ''' running the query.
    ''' </summary>
    Public Function GetAllActiveARBBillingsByRevenueItems(ByVal lstRevenueItems As List(Of Integer)) As List(Of WC_Billing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim lstReturn As New List(Of WC_Billing)

        Dim strSQL As String = "Select * From Billing Where ItemNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lstRevenueItems, False) & ") AND IsARB = 1 AND (Inactive = 0 OR (BillingExpires = 1 AND BillingExpireDate >= GETDATE()))"
        ' The list is converted to text a second time here, purely as the emptiness check that
        ' decides whether the query runs.
        If WC_ListHelper.ConvertListToCommaSeperatedString(lstRevenueItems, False) <> "" Then
            Try

                objData.OpenDataReader(strSQL)
                While objData.DataReader.Read
                    Dim obj As New WC_Billing
                    MapDataToObject(objData.DataReader, obj)
                    'Need to use this line to reset the ObjectCollectionState to Saved
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    lstReturn.Add(obj)
                End While
            Catch ex As Exception
                Throw ex
            Finally
                objData.Dispose()
            End Try


        End If

        Return lstReturn
    End Function

    ''' <summary>
    ''' Copies each column into its property only when the reader actually returned that column.
    ''' Properties with no matching column keep their current values. This lets narrow queries, wide
    ''' joined queries and repeated mapping into one object, as in GetBillingFromARBID, all share
    ''' this method. How NULLs are converted is left to GetDataReaderItemValue.
    ''' </summary>
    Public Sub MapDataToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_Billing)
        If WC_Data.DataReaderHasColumn("BillingID", DataReader) = True Then
            obj.BillingID = CType(WC_Data.GetDataReaderItemValue("BillingID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("AnchorMonth", DataReader) = True Then
            obj.AnchorMonth = CType(WC_Data.GetDataReaderItemValue("AnchorMonth", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("AnchorDay", DataReader) = True Then
            obj.AnchorDay = CType(WC_Data.GetDataReaderItemValue("AnchorDay", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("StartingYear", DataReader) = True Then
            obj.StartingYear = CType(WC_Data.GetDataReaderItemValue("StartingYear", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("RevenueItem", DataReader) = True Then
            obj.RevenueItem = CType(WC_Data.GetDataReaderItemValue("RevenueItem", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = CType(WC_Data.GetDataReaderItemValue("ItemNum", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Quantity", DataReader) = True Then
            obj.Quantity = CType(WC_Data.GetDataReaderItemValue("Quantity", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("UnitPrice", DataReader) = True Then
            obj.UnitPrice = CType(WC_Data.GetDataReaderItemValue("UnitPrice", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("BasePrice", DataReader) = True Then
            obj.BasePrice = CType(WC_Data.GetDataReaderItemValue("BasePrice", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("FlatFee", DataReader) = True Then
            obj.FlatFee = CType(WC_Data.GetDataReaderItemValue("FlatFee", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("BillingCycle", DataReader) = True Then
            obj.BillingCycle = CType(WC_Data.GetDataReaderItemValue("BillingCycle", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("AmountPerCycle", DataReader) = True Then
            obj.AmountPerCycle = CType(WC_Data.GetDataReaderItemValue("AmountPerCycle", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("YearlyAmount", DataReader) = True Then
            obj.YearlyAmount = CType(WC_Data.GetDataReaderItemValue("YearlyAmount", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            obj.Notes = CType(WC_Data.GetDataReaderItemValue("Notes", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CType(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("SoldBy", DataReader) = True Then
            obj.SoldBy = CType(WC_Data.GetDataReaderItemValue("SoldBy", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Taxable", DataReader) = True Then
            obj.Taxable = CType(WC_Data.GetDataReaderItemValue("Taxable", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Options", DataReader) = True Then
            obj.Options = CType(WC_Data.GetDataReaderItemValue("Options", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Attention", DataReader) = True Then
            obj.Attention = CType(WC_Data.GetDataReaderItemValue("Attention", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("InvoiceSeparately", DataReader) = True Then
            obj.InvoiceSeparately = CType(WC_Data.GetDataReaderItemValue("InvoiceSeparately", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("BillManually", DataReader) = True Then
            obj.BillManually = CType(WC_Data.GetDataReaderItemValue("BillManually", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ServicePeriod_StartPeriodDay", DataReader) = True Then
            obj.ServicePeriod_StartPeriodDay = CType(WC_Data.GetDataReaderItemValue("ServicePeriod_StartPeriodDay", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ServicePeriod_EndPeriodDay", DataReader) = True Then
            obj.ServicePeriod_EndPeriodDay = CType(WC_Data.GetDataReaderItemValue("ServicePeriod_EndPeriodDay", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ApplyDateDay", DataReader) = True Then
            obj.ApplyDateDay = CType(WC_Data.GetDataReaderItemValue("ApplyDateDay", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then
            obj.Inactive = CType(WC_Data.GetDataReaderItemValue("Inactive", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("DateInactive", DataReader) = True Then
            obj.DateInactive = CType(WC_Data.GetDataReaderItemValue("DateInactive", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("BillingExpires", DataReader) = True Then
            obj.BillingExpires = CType(WC_Data.GetDataReaderItemValue("BillingExpires", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("BillingExpireDate", DataReader) = True Then
            obj.BillingExpireDate = CType(WC_Data.GetDataReaderItemValue("BillingExpireDate", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("Contract", DataReader) = True Then
            obj.Contract = CType(WC_Data.GetDataReaderItemValue("Contract", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("FairShare", DataReader) = True Then
            obj.FairShare = CType(WC_Data.GetDataReaderItemValue("FairShare", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("PledgeID", DataReader) = True Then
            obj.PledgeID = CType(WC_Data.GetDataReaderItemValue("PledgeID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("BTName", DataReader) = True Then
            obj.BTName = CType(WC_Data.GetDataReaderItemValue("BTName", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("BTAddress1", DataReader) = True Then
            obj.BTAddress1 = CType(WC_Data.GetDataReaderItemValue("BTAddress1", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("BTAddress2", DataReader) = True Then
            obj.BTAddress2 = CType(WC_Data.GetDataReaderItemValue("BTAddress2", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("BTCity", DataReader) = True Then
            obj.BTCity = CType(WC_Data.GetDataReaderItemValue("BTCity", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("BTState", DataReader) = True Then
            obj.BTState = CType(WC_Data.GetDataReaderItemValue("BTState", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("BTZip", DataReader) = True Then
            obj.BTZip = CType(WC_Data.GetDataReaderItemValue("BTZip", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("BTZipExt", DataReader) = True Then
            obj.BTZipExt = CType(WC_Data.GetDataReaderItemValue("BTZipExt", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STName", DataReader) = True Then
            obj.STName = CType(WC_Data.GetDataReaderItemValue("STName", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STAddress1", DataReader) = True Then
            obj.STAddress1 = CType(WC_Data.GetDataReaderItemValue("STAddress1", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STAddress2", DataReader) = True Then
            obj.STAddress2 = CType(WC_Data.GetDataReaderItemValue("STAddress2", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STCity", DataReader) = True Then
            obj.STCity = CType(WC_Data.GetDataReaderItemValue("STCity", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STState", DataReader) = True Then
            obj.STState = CType(WC_Data.GetDataReaderItemValue("STState", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STZip", DataReader) = True Then
            obj.STZip = CType(WC_Data.GetDataReaderItemValue("STZip", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("STZipExt", DataReader) = True Then
            obj.STZipExt = CType(WC_Data.GetDataReaderItemValue("STZipExt", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("CommunicateWithProfileID", DataReader) = True Then
            obj.CommunicateWithProfileID = CType(WC_Data.GetDataReaderItemValue("CommunicateWithProfileID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("IsARB", DataReader) = True Then
            obj.IsARB = CType(WC_Data.GetDataReaderItemValue("IsARB", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ARBID", DataReader) = True Then
            obj.ARBID = CType(WC_Data.GetDataReaderItemValue("ARBID", DataReader), Integer)
        End If

        ' ProfileASF is present only in queries that alias Profile.ASF under that name, such as
        ' GetBillingListExtended and GetRecurringInvoices.
        If WC_Data.DataReaderHasColumn("ProfileASF", DataReader) = True Then
            obj.ProfileASF = CType(WC_Data.GetDataReaderItemValue("ProfileASF", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("PreTaxAmount", DataReader) = True Then
            obj.PreTaxAmount = CType(WC_Data.GetDataReaderItemValue("PreTaxAmount", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("TaxAmount", DataReader) = True Then
            obj.TaxAmount = CType(WC_Data.GetDataReaderItemValue("TaxAmount", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("DuesType", DataReader) = True Then
            ' DuesType is present only in GetBillingList's query, where ISNULL turns a missing
            ' revenue item into 0. Other queries leave the property untouched.
            obj.DuesType = CType(WC_Data.GetDataReaderItemValue("DuesType", DataReader), Boolean)
        End If

    End Sub

    ''' <summary>
    ''' Shared entry point for code that has a reader but no manager. It builds a short-lived
    ''' manager only so it can call the instance mapping method.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_Billing)
        Dim mgr As New WC_BillingManager()
        mgr.MapDataToObject(DataReader, obj)
    End Sub
End Class
