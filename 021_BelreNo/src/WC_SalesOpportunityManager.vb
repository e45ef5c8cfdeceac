' Maps sales opportunity records between the SalesOpportunity table and three in-memory forms:
' single WC_SalesOpportunity objects, List or ObservableCollection batches of them, and DataTable
' rows. Insert, Update and Delete each build one SQL statement from an object's properties, using
' the WC_Data value formatters. Each runs that statement either on a caller's connection and
' transaction or on its own. The Save overloads open one connection, begin a transaction, and
' route each item to Insert, Update or Delete by its collection state or row state before
' committing. The readers and pick-list queries step through a WC_Data data reader and use
' MapDataReaderToObject to fill objects. The Fill methods and the quick search load DataTables,
' whose default views the class exposes.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_SalesOpportunityManager

    ''' <summary>
    ''' Backing table for SalesOpportunityTable and SalesOpportunityView. It starts with no rows and
    ''' no columns until a caller fills it or replaces it through the property setter.
    ''' </summary>
    Private mobj_SalesOpportunity As New DataTable("SalesOpportunity")
    ''' <summary>
    ''' Backing store for SalesOpportunityCollection. Nothing in this class loads it;
    ''' FillSalesOpportunityCollection fills whatever collection it is handed instead.
    ''' </summary>
    Private mcol_SalesOpportunityCollection As New ObjectModel.ObservableCollection(Of WC_SalesOpportunity)


#Region " Data Functions "

    ''' <summary>
    ''' Adds one row and stores the value returned by ExecuteInsertCommand in obj.SalesID;
    ''' Save(DataTable) copies that key back to its row. Only TransactionConnection is tested, so a
    ''' connection passed without a transaction is forwarded with Nothing as the transaction.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_SalesOpportunity, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)


        ' Both audit stamps are overwritten with the current local time before the SQL is built,
        ' so any DateCreated the caller set is replaced on insert.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString

        Try
            ' The column list and the VALUES list must stay in the same order, 34 entries each,
            ' with SalesID left out so the database supplies it. Numeric properties go in through
            ' ToString, while strings, dates and booleans pass through the WC_Data formatters. The
            ' two audit stamps use GetDateSQLValueWithTime, while every other date uses
            ' GetDateSQLValue.
            Dim strSQL As String = "Insert Into SalesOpportunity(ProfileID, " &
                                   "WorkingWithProfileID, " &
                                   "ReferredByProfileID, " &
                                   "ItemNum, " &
                                   "Probability, " &
                                   "EsitmatedClose, " &
                                   "EstimatedAmount, " &
                                   "Descr, " &
                                   "AssignedTo, " &
                                   "Closed, " &
                                   "ClosedDate, " &
                                   "Expired, " &
                                   "ExpireDate, " &
                                   "ActualAmount, " &
                                   "Source, " &
                                   "Lost, " &
                                   "LostDate, " &
                                   "LostReason, " &
                                   "Started, " &
                                   "DateStarted, " &
                                   "DateCreated, " &
                                   "DateChanged, " &
                                   "CreatedBy, " &
                                   "LastChangedBy, " &
                                   "LastChangeDate, " &
                                   "InitialPayment, " &
                                   "ProposalDescr, " &
                                   "RenewalAmount, " &
                                   "AgreementDescr, " &
                                   "PaymentTerms, " &
                                   "ProposalURL, " &
                                   "AgreementURL, " &
                                   "ProjectID, " &
                                   "ActualRenewalAmount)" &
                                   "VALUES(" & obj.ProfileID.ToString & ", " &
                                   "" & obj.WorkingWithProfileID.ToString & ", " &
                                   "" & obj.ReferredByProfileID.ToString & ", " &
                                   "" & obj.ItemNum.ToString & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.Probability) & ", " &
                                   "" & WC_Data.GetDateSQLValue(obj.EsitmatedClose) & ", " &
                                   "" & obj.EstimatedAmount.ToString & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                                   "" & obj.AssignedTo.ToString & ", " &
                                   "" & WC_Data.GetBooleanSQLValue(obj.Closed) & ", " &
                                   "" & WC_Data.GetDateSQLValue(obj.ClosedDate) & ", " &
                                   "" & WC_Data.GetBooleanSQLValue(obj.Expired) & ", " &
                                   "" & WC_Data.GetDateSQLValue(obj.ExpireDate) & ", " &
                                   "" & obj.ActualAmount.ToString & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.Source) & ", " &
                                   "" & WC_Data.GetBooleanSQLValue(obj.Lost) & ", " &
                                   "" & WC_Data.GetDateSQLValue(obj.LostDate) & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.LostReason) & ", " &
                                   "" & WC_Data.GetBooleanSQLValue(obj.Started) & ", " &
                                   "" & WC_Data.GetDateSQLValue(obj.DateStarted) & ", " &
                                   "" & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                                   "" & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.CreatedBy) & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.LastChangedBy) & ", " &
                                   "" & WC_Data.GetDateSQLValue(obj.LastChangeDate) & ", " &
                                   "" & obj.InitialPayment.ToString & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.ProposalDescr) & ", " &
                                   "" & obj.RenewalAmount.ToString & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.AgreementDescr) & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.PaymentTerms) & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.ProposalURL) & ", " &
                                   "" & WC_Data.GetStringSQLValue(obj.AgreementURL) & ", " &
                                   "" & obj.ProjectID.ToString & ", " &
                                   "" & obj.ActualRenewalAmount.ToString & ")"
            Dim objData As New WC_Data("")
            ' With a caller connection, the command joins the caller's transaction, so whether it
            ' lasts depends on that transaction's later commit. Otherwise Nothing is passed for
            ' both and WC_Data runs the command on its own.
            If Not TransactionConnection Is Nothing Then
                obj.SalesID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.SalesID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            ' Exceptions go back to the caller unchanged. When called from a Save overload, this
            ' is what sends control to that overload's rollback helper.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites every column except SalesID on the row whose SalesID matches obj.SalesID. Only
    ''' DateChanged is refreshed here, so DateCreated is written back exactly as the object carries
    ''' it. If no row has that SalesID, the statement matches nothing, and the result of
    ''' ExecuteUpdateCommand is not examined.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_SalesOpportunity, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        obj.DateChanged = System.DateTime.Now.ToString

        Try
            ' The Set list covers the same 34 columns as Insert, with the Where clause appended to
            ' the last assignment. A new column needs matching edits in Insert, Update,
            ' Save(DataTable), MapDataReaderToObject, SetDefaultRowValues and
            ' CopySalesOpportunityToHistory.
            Dim strSQL As String = "Update SalesOpportunity Set " &
                                   "ProfileID = " & obj.ProfileID.ToString & ", " &
                                   "WorkingWithProfileID = " & obj.WorkingWithProfileID.ToString & ", " &
                                   "ReferredByProfileID = " & obj.ReferredByProfileID.ToString & ", " &
                                   "ItemNum = " & obj.ItemNum.ToString & ", " &
                                   "Probability = " & WC_Data.GetStringSQLValue(obj.Probability) & ", " &
                                   "EsitmatedClose = " & WC_Data.GetDateSQLValue(obj.EsitmatedClose) & ", " &
                                   "EstimatedAmount = " & obj.EstimatedAmount.ToString & ", " &
                                   "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                                   "AssignedTo = " & obj.AssignedTo.ToString & ", " &
                                   "Closed = " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", " &
                                   "ClosedDate = " & WC_Data.GetDateSQLValue(obj.ClosedDate) & ", " &
                                   "Expired = " & WC_Data.GetBooleanSQLValue(obj.Expired) & ", " &
                                   "ExpireDate = " & WC_Data.GetDateSQLValue(obj.ExpireDate) & ", " &
                                   "ActualAmount = " & obj.ActualAmount.ToString & ", " &
                                   "Source = " & WC_Data.GetStringSQLValue(obj.Source) & ", " &
                                   "Lost = " & WC_Data.GetBooleanSQLValue(obj.Lost) & ", " &
                                   "LostDate = " & WC_Data.GetDateSQLValue(obj.LostDate) & ", " &
                                   "LostReason = " & WC_Data.GetStringSQLValue(obj.LostReason) & ", " &
                                   "Started = " & WC_Data.GetBooleanSQLValue(obj.Started) & ", " &
                                   "DateStarted = " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", " &
                                   "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                                   "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                                   "CreatedBy = " & WC_Data.GetStringSQLValue(obj.CreatedBy) & ", " &
                                   "LastChangedBy = " & WC_Data.GetStringSQLValue(obj.LastChangedBy) & ", " &
                                   "LastChangeDate = " & WC_Data.GetDateSQLValue(obj.LastChangeDate) & ", " &
                                   "InitialPayment = " & obj.InitialPayment.ToString & ", " &
                                   "ProposalDescr = " & WC_Data.GetStringSQLValue(obj.ProposalDescr) & ", " &
                                   "RenewalAmount = " & obj.RenewalAmount.ToString & ", " &
                                   "AgreementDescr = " & WC_Data.GetStringSQLValue(obj.AgreementDescr) & ", " &
                                   "PaymentTerms = " & WC_Data.GetStringSQLValue(obj.PaymentTerms) & ", " &
                                   "ProposalURL = " & WC_Data.GetStringSQLValue(obj.ProposalURL) & ", " &
                                   "AgreementURL = " & WC_Data.GetStringSQLValue(obj.AgreementURL) & ", " &
                                   "ProjectID = " & obj.ProjectID.ToString & ", " &
                                   "ActualRenewalAmount = " & obj.ActualRenewalAmount.ToString & " Where SalesID = " & obj.SalesID.ToString
            Dim objData As New WC_Data("")
            ' Same connection choice as Insert: the caller's connection and transaction when
            ' given, otherwise Nothing for both.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Deletes by primary key alone, so SalesID is the only property read. Save(DataTable) relies
    ''' on this when it builds an object holding just the original SalesID of a deleted row.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_SalesOpportunity, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "Delete From SalesOpportunity Where SalesID = " & obj.SalesID.ToString
            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Persists a list in one transaction, dispatching on each object's ObjectCollectionState.
    ''' Objects in any state other than Added, Modified or Removed fall through the Select Case and
    ''' produce no statement. After a successful commit, every object in the list is set to
    ''' Unchanged, including the ones just deleted.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_SalesOpportunity))


        Dim objData As New WC_Data("")
        ' BeginTransaction needs an open connection, so the connection is opened here and then
        ' shared by every Insert, Update and Delete call in the loop.
        objData.Connection.Open()
        Dim objSQLTransaction As SqlClient.SqlTransaction
        ' ReadUncommitted isolation is requested for the batch. Every statement in the loop runs
        ' under this one transaction, so a failure partway through leaves the earlier statements
        ' uncommitted until the rollback helper handles them.
        objSQLTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            'Loop through each object in the object collection.
            For Each obj As WC_SalesOpportunity In objCollection
                ' A SalesID of 0 forces the state to Added, whatever state the object carried. For
                ' example, an object with SalesID 0 marked Modified is inserted rather than
                ' updated, and it comes back with the new key in SalesID.
                If obj.SalesID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objSQLTransaction)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objSQLTransaction)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objSQLTransaction)

                End Select
            Next

            ' Commit is reached only after every item succeeded. Any exception from Insert, Update
            ' or Delete skips it and goes to the Catch.
            objSQLTransaction.Commit()

            ' States are reset only after the commit. If the save fails, each object keeps its
            ' state, and objects inserted before the failure keep the SalesID that Insert wrote
            ' into them.
            For Each obj As WC_SalesOpportunity In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            'Roll the transaction back.
            WC_SQLTransaction.RollBackTransaction(objSQLTransaction, ex)
        Finally
            ' Disposal runs after either the commit or the rollback, on every path out of the Try.
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same dispatch as the List overload, including the zero-SalesID rule. After the commit,
    ''' however, each object's ObjectCollectionState is left as it was rather than set to Unchanged.
    ''' </summary>
    Public Sub Save(ByVal objCollection As ObjectModel.ObservableCollection(Of WC_SalesOpportunity))


        Dim objData As New WC_Data("")
        objData.Connection.Open()
        Dim objSQLTransaction As SqlClient.SqlTransaction
        objSQLTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            'Loop through each object in the object collection.
            For Each obj As WC_SalesOpportunity In objCollection
                ' As in the List overload, a SalesID of 0 forces Added before the Select Case
                ' runs.
                If obj.SalesID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objSQLTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objSQLTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objSQLTransaction)

                End Select
            Next

            objSQLTransaction.Commit()

        Catch ex As Exception
            'Roll the transaction back.
            WC_SQLTransaction.RollBackTransaction(objSQLTransaction, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Persists the pending changes of a DataTable, such as one prepared by AddNewSalesOpportunity.
    ''' Each changed row becomes a WC_SalesOpportunity and is routed by its RowState. Rows in the
    ''' Unchanged state are skipped. AcceptChanges is not called here, so after the commit the rows
    ''' keep their Added, Modified or Deleted states.
    ''' </summary>
    Public Sub Save(ByVal Table As DataTable)


        Dim objData As New WC_Data("")
        objData.Connection.Open()
        Dim objSQLTransaction As SqlClient.SqlTransaction
        objSQLTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            'Loop through the rows in the data table.
            For Each Row As DataRow In Table.Rows
                ' A fresh object for each row means no value from an earlier row carries over into
                ' the next statement.
                Dim obj As New WC_SalesOpportunity
                If Row.RowState <> DataRowState.Unchanged Then
                    ' Deleted rows are checked first because reading a deleted row's current
                    ' values throws. Reading only the Original version of SalesID is enough, since
                    ' Delete needs nothing else.
                    If Row.RowState = DataRowState.Deleted Then

                        'Populate the primary key to delete the record.
                        obj.SalesID = Row("SalesID", DataRowVersion.Original)
                    Else
                        'Copy the row to the data structure.
                        obj.SalesID = Row!SalesID
                        ' Each column is assigned with a late-bound conversion to the property's
                        ' type. A DBNull that the property type cannot accept throws, which sends
                        ' control to the rollback helper for the whole batch.
                        obj.ProfileID = Row!ProfileID
                        obj.WorkingWithProfileID = Row!WorkingWithProfileID
                        obj.ReferredByProfileID = Row!ReferredByProfileID
                        obj.ItemNum = Row!ItemNum
                        obj.Probability = Row!Probability
                        obj.EsitmatedClose = Row!EsitmatedClose
                        obj.EstimatedAmount = Row!EstimatedAmount
                        obj.Descr = Row!Descr
                        obj.AssignedTo = Row!AssignedTo
                        obj.Closed = Row!Closed
                        obj.ClosedDate = Row!ClosedDate
                        obj.Expired = Row!Expired
                        obj.ExpireDate = Row!ExpireDate
                        obj.ActualAmount = Row!ActualAmount
                        obj.Source = Row!Source
                        obj.Lost = Row!Lost
                        obj.LostDate = Row!LostDate
                        obj.LostReason = Row!LostReason
                        obj.Started = Row!Started
                        obj.DateStarted = Row!DateStarted
                        obj.DateCreated = Row!DateCreated
                        obj.DateChanged = Row!DateChanged
                        obj.CreatedBy = Row!CreatedBy
                        obj.LastChangedBy = Row!LastChangedBy
                        obj.LastChangeDate = Row!LastChangeDate
                        obj.InitialPayment = Row!InitialPayment
                        obj.ProposalDescr = Row!ProposalDescr
                        obj.RenewalAmount = Row!RenewalAmount
                        obj.AgreementDescr = Row!AgreementDescr
                        obj.PaymentTerms = Row!PaymentTerms
                        obj.ProposalURL = Row!ProposalURL
                        obj.AgreementURL = Row!AgreementURL
                        obj.ProjectID = Row!ProjectID
                        obj.ActualRenewalAmount = Row!ActualRenewalAmount
                    End If

                    ' RowState is tested again here; the branch above only decided how to fill the
                    ' object.
                    Select Case Row.RowState
                        Case DataRowState.Added
                            ' For an Added row, SalesID was copied from the row, which is 0 when
                            ' SetDefaultRowValues was used. Insert replaces it with the returned
                            ' key, and the next line writes that key back so the row matches the
                            ' database.
                            Insert(obj, objData.Connection, objSQLTransaction)
                            'Update the row with the new key that was assigned to it by the database.
                            Row!SalesID = obj.SalesID
                        Case DataRowState.Deleted
                            Delete(obj, objData.Connection, objSQLTransaction)
                        Case DataRowState.Modified
                            Update(obj, objData.Connection, objSQLTransaction)
                    End Select

                End If
            Next

            objSQLTransaction.Commit()

        Catch ex As Exception
            'Roll the transaction back.
            WC_SQLTransaction.RollBackTransaction(objSQLTransaction, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub


    'Inserts a copy of the passed SalesOpportunity into the SalesOpportunityHistory table.
    Public Function CopySalesOpportunityToHistory(ByVal SalesOpportunity As WC_SalesOpportunity) As Boolean
        ' Starts False, but the Catch rethrows, so the function either returns True or throws.
        ' False is never returned.
        Dim blnRetVal As Boolean = False

        Dim objSalesOpportunityHistory As New WC_SalesOpportunityHistory
        Dim objSalesOpportunityHistoryManager As New WC_SalesOpportunityHistoryManager

        Try
            ' Every opportunity field is copied one for one, including SalesID, so the history row
            ' points back to its source.
            objSalesOpportunityHistory.ActualAmount = SalesOpportunity.ActualAmount
            objSalesOpportunityHistory.ActualRenewalAmount = SalesOpportunity.ActualRenewalAmount
            objSalesOpportunityHistory.AgreementDescr = SalesOpportunity.AgreementDescr
            objSalesOpportunityHistory.AgreementURL = SalesOpportunity.AgreementURL
            objSalesOpportunityHistory.AssignedTo = SalesOpportunity.AssignedTo
            objSalesOpportunityHistory.Closed = SalesOpportunity.Closed
            objSalesOpportunityHistory.ClosedDate = SalesOpportunity.ClosedDate
            objSalesOpportunityHistory.CreatedBy = SalesOpportunity.CreatedBy
            objSalesOpportunityHistory.DateChanged = SalesOpportunity.DateChanged
            objSalesOpportunityHistory.DateCreated = SalesOpportunity.DateCreated
            ' DateInserted is the only field set here that does not come from the source object.
            ' It records when the copy was made.
            objSalesOpportunityHistory.DateInserted = DateTime.Now
            objSalesOpportunityHistory.DateStarted = SalesOpportunity.DateStarted
            objSalesOpportunityHistory.Descr = SalesOpportunity.Descr
            objSalesOpportunityHistory.EsitmatedClose = SalesOpportunity.EsitmatedClose
            objSalesOpportunityHistory.EstimatedAmount = SalesOpportunity.EstimatedAmount
            objSalesOpportunityHistory.Expired = SalesOpportunity.Expired
            objSalesOpportunityHistory.ExpireDate = SalesOpportunity.ExpireDate
            objSalesOpportunityHistory.InitialPayment = SalesOpportunity.InitialPayment
            objSalesOpportunityHistory.ItemNum = SalesOpportunity.ItemNum
            objSalesOpportunityHistory.LastChangeDate = SalesOpportunity.LastChangeDate
            objSalesOpportunityHistory.LastChangedBy = SalesOpportunity.LastChangedBy
            objSalesOpportunityHistory.Lost = SalesOpportunity.Lost
            objSalesOpportunityHistory.LostDate = SalesOpportunity.LostDate
            objSalesOpportunityHistory.LostReason = SalesOpportunity.LostReason
            objSalesOpportunityHistory.PaymentTerms = SalesOpportunity.PaymentTerms
            objSalesOpportunityHistory.Probability = SalesOpportunity.Probability
            objSalesOpportunityHistory.ProfileID = SalesOpportunity.ProfileID
            objSalesOpportunityHistory.ProjectID = SalesOpportunity.ProjectID
            objSalesOpportunityHistory.ProposalDescr = SalesOpportunity.ProposalDescr
            objSalesOpportunityHistory.ProposalURL = SalesOpportunity.ProposalURL
            objSalesOpportunityHistory.ReferredByProfileID = SalesOpportunity.ReferredByProfileID
            objSalesOpportunityHistory.RenewalAmount = SalesOpportunity.RenewalAmount
            objSalesOpportunityHistory.SalesID = SalesOpportunity.SalesID
            objSalesOpportunityHistory.Source = SalesOpportunity.Source
            objSalesOpportunityHistory.Started = SalesOpportunity.Started
            objSalesOpportunityHistory.WorkingWithProfileID = SalesOpportunity.WorkingWithProfileID

            ' No connection or transaction is handed over here, so nothing links this insert to a
            ' Save transaction started by this class.
            objSalesOpportunityHistoryManager.Insert(objSalesOpportunityHistory, Nothing, Nothing)
            blnRetVal = True
        Catch ex As Exception
            Throw ex
        End Try

        Return blnRetVal
    End Function

    ''' <summary>
    ''' Loads the opportunities whose SalesID is in the list, one object per returned row, in the
    ''' order the reader yields them. IDs with no matching row simply do not appear in the result.
    ''' </summary>
    Public Function GetSalesOpportunityList(ByVal SalesIDs As List(Of Integer)) As List(Of WC_SalesOpportunity)

        Dim NewList As New List(Of WC_SalesOpportunity)
        Dim objData As New WC_Data("")
        Try

            ' The query runs only when at least one ID is given. An empty list returns an empty
            ' result without touching the database.
            If SalesIDs.Count > 0 Then
                Dim strSQL As String = "Select * From SalesOpportunity Where SalesID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SalesIDs, False) & ")"
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim NewObject As New WC_SalesOpportunity
                    MapDataReaderToObject(objData.DataReader, NewObject)
                    ' Called only after every present column is mapped, so whatever it records as
                    ' the original values matches what was just read.
                    ' FillSalesOpportunityCollection does not make this call.
                    NewObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    NewList.Add(NewObject)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The reader is closed inside the Try, while Dispose in the Finally runs even when
            ' reading throws.
            objData.Dispose()
        End Try

        Return NewList

    End Function
#End Region

#Region " Data Access "

    ''' <summary>
    ''' Replacing the table also changes what SalesOpportunityView returns, because the view is
    ''' taken from the current table on every read.
    ''' </summary>
    Public Property SalesOpportunityTable() As DataTable
        Get
            Return mobj_SalesOpportunity
        End Get
        Set(ByVal value As DataTable)
            mobj_SalesOpportunity = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the DefaultView of the current table. Any sort or filter set on it is therefore
    ''' shared by every caller bound to this property.
    ''' </summary>
    Public ReadOnly Property SalesOpportunityView() As DataView
        Get
            Return mobj_SalesOpportunity.DefaultView
        End Get
    End Property

    ''' <summary>
    ''' Created lazily by both the results property and the search. Reading the results before any
    ''' search gives an empty view over a table with no columns.
    ''' </summary>
    Private mobj_SalesOpportunityKeywordQuickSearch As DataTable
    Public ReadOnly Property SalesOpportunityKeywordQuickSearchResults As DataView
        Get
            If mobj_SalesOpportunityKeywordQuickSearch Is Nothing Then
                mobj_SalesOpportunityKeywordQuickSearch = New DataTable("SalesOpportunityKeywordQuickSearch")
            End If
            Return (mobj_SalesOpportunityKeywordQuickSearch.DefaultView)
        End Get
    End Property

    ''' <summary>
    ''' Runs a quick search against SalesOpportunity_View and loads the matches into the shared
    ''' results table, replacing the previous search's rows. Views taken earlier from
    ''' SalesOpportunityKeywordQuickSearchResults see the new rows, because the same table instance
    ''' is reused.
    ''' </summary>
    Public Sub SalesOpportunityKeywordQuickSearch(Keyword As String)
        If mobj_SalesOpportunityKeywordQuickSearch Is Nothing Then
            mobj_SalesOpportunityKeywordQuickSearch = New DataTable("SalesOpportunityKeywordQuickSearch")
        End If

        ' Clear removes the old rows but keeps the columns from any earlier Fill, and the next
        ' Fill matches them by name.
        mobj_SalesOpportunityKeywordQuickSearch.Clear()

        Dim objData As New WC_Data("")
        Dim strSearchCriteria As String = ""

        ' An all-digit keyword is treated as a SalesID, anything else as a name prefix. For
        ' example, 1042 yields " Where  SalesID = 1042", while ab'c yields " Where
        ' Profile_View_Profile_ReportName Like 'ab''c%'".
        If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
            strSearchCriteria = " SalesID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
        Else
            ' Single quotes are doubled so the keyword stays inside the string literal, and the
            ' trailing % turns the comparison into a starts-with match.
            strSearchCriteria = " Profile_View_Profile_ReportName Like '" & Keyword.Replace("'", "''") & "%'"
        End If

        strSearchCriteria = " Where " & strSearchCriteria

        ' The select list uses the view's prefixed column names. Results sort by report name
        ' ascending, then by estimated close with the latest first within each name.
        Dim strSQL As String = "Select SalesOpportunity_SalesID, Profile_View_Profile_ReportName, SalesOpportunity_ProfileID, SalesOpportunity_Probability, " &
    "SalesOpportunity_Closed, SalesOpportunity_EstimatedAmount, SalesOpportunity_EsitmatedClose, RevenueItems_ItemName From SalesOpportunity_View " & strSearchCriteria & " Order By Profile_View_Profile_ReportName ASC, SalesOpportunity_EsitmatedClose DESC "
        'Fill the data adapter.
        objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_SalesOpportunityKeywordQuickSearch)
        objData.Dispose()

    End Sub

    ''' <summary>
    ''' The setter swaps the backing collection. Handlers that callers attached to the old
    ''' collection stay on that old instance.
    ''' </summary>
    Public Property SalesOpportunityCollection As ObjectModel.ObservableCollection(Of WC_SalesOpportunity)
        Get
            Return mcol_SalesOpportunityCollection
        End Get
        Set(ByVal value As ObjectModel.ObservableCollection(Of WC_SalesOpportunity))
            mcol_SalesOpportunityCollection = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the table the caller passes in, not the class's own table, with every SalesOpportunity
    ''' row. AddNewSalesOpportunity calls this on an empty table so the columns exist before it sets
    ''' values by name.
    ''' </summary>
    Public Sub FillSalesOpportunity(ByVal Table As DataTable)

        Dim objData As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From SalesOpportunity"
            ' Fill appends to whatever rows the table already holds, so calling this again on a
            ' filled table without a primary key adds every row a second time.
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Table)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Hands the same query to FillDataTableAsync with True as its third argument. How and when the
    ''' rows arrive is decided inside WC_Data.
    ''' </summary>
    Public Sub FillSalesOpportunity_Async(ByVal Table As DataTable)

        Dim objData As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From SalesOpportunity"
            objData.FillDataTableAsync(Table, strSQL, True)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies each SalesOpportunity column the reader actually has into the matching property and
    ''' leaves the other properties untouched. This lets it serve queries that select only some
    ''' columns or that read from a view. The reader must already be positioned on a row by Read,
    ''' and each value passes through GetDataReaderItemValue before a late-bound conversion to the
    ''' property type.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_SalesOpportunity)

        ' Every block follows the same test-then-read pattern by column name, so a new column
        ' needs one more block of the same form.
        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then
            obj.SalesID = WC_Data.GetDataReaderItemValue("SalesID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("WorkingWithProfileID", DataReader) = True Then
            obj.WorkingWithProfileID = WC_Data.GetDataReaderItemValue("WorkingWithProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ReferredByProfileID", DataReader) = True Then
            obj.ReferredByProfileID = WC_Data.GetDataReaderItemValue("ReferredByProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = WC_Data.GetDataReaderItemValue("ItemNum", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Probability", DataReader) = True Then
            obj.Probability = WC_Data.GetDataReaderItemValue("Probability", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("EsitmatedClose", DataReader) = True Then
            obj.EsitmatedClose = WC_Data.GetDataReaderItemValue("EsitmatedClose", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("EstimatedAmount", DataReader) = True Then
            obj.EstimatedAmount = WC_Data.GetDataReaderItemValue("EstimatedAmount", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then
            obj.AssignedTo = WC_Data.GetDataReaderItemValue("AssignedTo", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then
            obj.Closed = WC_Data.GetDataReaderItemValue("Closed", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ClosedDate", DataReader) = True Then
            obj.ClosedDate = WC_Data.GetDataReaderItemValue("ClosedDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Expired", DataReader) = True Then
            obj.Expired = WC_Data.GetDataReaderItemValue("Expired", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ExpireDate", DataReader) = True Then
            obj.ExpireDate = WC_Data.GetDataReaderItemValue("ExpireDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ActualAmount", DataReader) = True Then
            obj.ActualAmount = WC_Data.GetDataReaderItemValue("ActualAmount", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Source", DataReader) = True Then
            obj.Source = WC_Data.GetDataReaderItemValue("Source", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Lost", DataReader) = True Then
            obj.Lost = WC_Data.GetDataReaderItemValue("Lost", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("LostDate", DataReader) = True Then
            obj.LostDate = WC_Data.GetDataReaderItemValue("LostDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("LostReason", DataReader) = True Then
            obj.LostReason = WC_Data.GetDataReaderItemValue("LostReason", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Started", DataReader) = True Then
            obj.Started = WC_Data.GetDataReaderItemValue("Started", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateStarted", DataReader) = True Then
            obj.DateStarted = WC_Data.GetDataReaderItemValue("DateStarted", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("CreatedBy", DataReader) = True Then
            obj.CreatedBy = WC_Data.GetDataReaderItemValue("CreatedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("LastChangedBy", DataReader) = True Then
            obj.LastChangedBy = WC_Data.GetDataReaderItemValue("LastChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("LastChangeDate", DataReader) = True Then
            obj.LastChangeDate = WC_Data.GetDataReaderItemValue("LastChangeDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("InitialPayment", DataReader) = True Then
            obj.InitialPayment = WC_Data.GetDataReaderItemValue("InitialPayment", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProposalDescr", DataReader) = True Then
            obj.ProposalDescr = WC_Data.GetDataReaderItemValue("ProposalDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("RenewalAmount", DataReader) = True Then
            obj.RenewalAmount = WC_Data.GetDataReaderItemValue("RenewalAmount", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AgreementDescr", DataReader) = True Then
            obj.AgreementDescr = WC_Data.GetDataReaderItemValue("AgreementDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PaymentTerms", DataReader) = True Then
            obj.PaymentTerms = WC_Data.GetDataReaderItemValue("PaymentTerms", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProposalURL", DataReader) = True Then
            obj.ProposalURL = WC_Data.GetDataReaderItemValue("ProposalURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AgreementURL", DataReader) = True Then
            obj.AgreementURL = WC_Data.GetDataReaderItemValue("AgreementURL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then
            obj.ProjectID = WC_Data.GetDataReaderItemValue("ProjectID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ActualRenewalAmount", DataReader) = True Then
            obj.ActualRenewalAmount = WC_Data.GetDataReaderItemValue("ActualRenewalAmount", DataReader)
        End If

    End Sub

    ''' <summary>
    ''' Appends one object per table row to the given collection without clearing it first, so a
    ''' collection that already holds items gains duplicates. Each Add raises a CollectionChanged
    ''' notification for bound views. Unlike the List readers, this method records no original
    ''' values on the objects.
    ''' </summary>
    Public Sub FillSalesOpportunityCollection(ByVal Collection As ObjectModel.ObservableCollection(Of WC_SalesOpportunity))

        Dim objData As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From SalesOpportunity"

            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)

            Do While objData.DataReader.Read

                Dim obj As New WC_SalesOpportunity
                MapDataReaderToObject(objData.DataReader, obj)
                Collection.Add(obj)
            Loop

            objData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds pick-list entries for the given profiles, reading ordinal 0 as Description and
    ''' ordinal 1 as ID, so the select list order must match those ordinals. There is no empty-list
    ''' check here, unlike GetSalesOpportunityListByProfileIDs.
    ''' </summary>
    Public Function GetSalesOpportunitySelectorList(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_PickList)
        Dim lst_SalesOpportunitys As New List(Of WC_PickList)
        Dim objData As New WC_Data("")
        Try
            Dim strSQL As String = "Select ItemName, SalesID From SalesOpportunity Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read
                Dim objSalesOpportunity As New WC_PickList
                objSalesOpportunity.Description = objData.DataReader.GetString(0)
                objSalesOpportunity.ID = objData.DataReader.GetInt32(1)
                lst_SalesOpportunitys.Add(objSalesOpportunity)
            Loop

            objData.CloseDataReader()

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return (lst_SalesOpportunitys)
    End Function
    ''' <summary>
    ''' Returns pick-list entries for the opportunities of the profiles that own the given tasks.
    ''' The inner join keeps only opportunities whose ItemNum has a RevenueItems row, and that row's
    ''' ItemName becomes the description. Several tasks sharing one profile do not repeat its
    ''' opportunities, since IN tests membership rather than joining rows.
    ''' </summary>
    Public Function GetSalesOpportunityPickListForTasks(ByVal TaskIDs As List(Of Integer)) As List(Of WC_PickList)
        Dim lst_SalesOpportunitys As New List(Of WC_PickList)
        Dim objData As New WC_Data("")
        Try
            Dim strSQL As String = "Select RevenueItems.ItemName, SalesOpportunity.SalesID " &
                                   "From SalesOpportunity Inner Join " &
                                   "RevenueItems On SalesOpportunity.ItemNum = RevenueItems.ItemNum " &
                                   "Where SalesOpportunity.ProfileID in " &
                                   "(Select Tasks.ProfileID From Tasks Where Tasks.TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & "))"
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read
                Dim objSalesOpportunity As New WC_PickList
                objSalesOpportunity.Description = objData.DataReader.GetString(0)
                objSalesOpportunity.ID = objData.DataReader.GetInt32(1)
                lst_SalesOpportunitys.Add(objSalesOpportunity)
            Loop

            objData.CloseDataReader()

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return (lst_SalesOpportunitys)
    End Function

    ''' <summary>
    ''' Same lookup for a single task, with every entry tagged RelatedID = TaskID so each entry
    ''' keeps the task it was built for. When IncludeNoneValue is set, an entry with ID 0 and
    ''' NoneDescription comes first. For example, TaskID 0 with IncludeNoneValue True returns only
    ''' that one entry, because TaskID &lt;&gt; 0 excludes every task row.
    ''' </summary>
    Public Function GetSalesOpportunityPickListForTask(ByVal TaskID As Integer, Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of WC_PickList)
        Dim lst_SalesOpportunitys As New List(Of WC_PickList)
        If IncludeNoneValue Then
            Dim objSalesOpportunity As New WC_PickList
            objSalesOpportunity.ID = 0
            objSalesOpportunity.Description = NoneDescription
            objSalesOpportunity.RelatedID = TaskID
            lst_SalesOpportunitys.Add(objSalesOpportunity)
        End If
        Dim objData As New WC_Data("")
        Try
            ' Ordinal 0 is RevenueItems.ItemName and ordinal 1 is SalesOpportunity.SalesID,
            ' matching the reads in the loop below.
            Dim strSQL As String = "Select RevenueItems.ItemName, SalesOpportunity.SalesID " &
                                   "From SalesOpportunity Inner Join " &
                                   "RevenueItems On SalesOpportunity.ItemNum = RevenueItems.ItemNum " &
                                   "Where SalesOpportunity.ProfileID in " &
                                   "(Select Tasks.ProfileID From Tasks Where Tasks.TaskID <> 0 And Tasks.TaskID = " & TaskID.ToString & ")"
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read
                Dim objSalesOpportunity As New WC_PickList
                objSalesOpportunity.Description = objData.DataReader.GetString(0)
                objSalesOpportunity.ID = objData.DataReader.GetInt32(1)
                objSalesOpportunity.RelatedID = TaskID
                lst_SalesOpportunitys.Add(objSalesOpportunity)
            Loop

            objData.CloseDataReader()

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return (lst_SalesOpportunitys)
    End Function
    ''' <summary>
    ''' Same shape as GetSalesOpportunityList, but filtered by owning profile. An empty list returns
    ''' an empty result without a query, and each object has its original values recorded after
    ''' mapping.
    ''' </summary>
    Public Function GetSalesOpportunityListByProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_SalesOpportunity)

        Dim NewList As New List(Of WC_SalesOpportunity)
        Dim objData As New WC_Data("")
        Try

            If ProfileIDs.Count > 0 Then
                Dim strSQL As String = "Select * From SalesOpportunity Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim NewObject As New WC_SalesOpportunity
                    MapDataReaderToObject(objData.DataReader, NewObject)
                    NewObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    NewList.Add(NewObject)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return NewList

    End Function

    ''' <summary>
    ''' Returns the SQL text that GetSalesOpportunityListByProfileIDs runs, without executing it.
    ''' The two strings are built separately, so a change to one is not reflected in the other.
    ''' </summary>
    Public Function ReturnSalesOpportunityListByProfileIDsQuery(ByVal ProfileIDs As List(Of Integer)) As String
        Return ("Select * From SalesOpportunity Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")")
    End Function


    ''' <summary>
    ''' Adds a default-valued row to the caller's table, in the Added state with SalesID 0 until
    ''' Save(DataTable) inserts it and writes back the key. The row count, not the column count,
    ''' decides whether to fill. An empty table that already has columns is therefore still filled
    ''' with every database row first.
    ''' </summary>
    Public Sub AddNewSalesOpportunity(ByVal Table As DataTable)

        If Table.Rows.Count = 0 Then FillSalesOpportunity(Table)

        ' NewRow takes the table's schema, but the row is not part of the table until Rows.Add
        ' below.
        Dim Row As DataRow = Table.NewRow

        SetDefaultRowValues(Row)

        Table.Rows.Add(Row)

    End Sub

    ''' <summary>
    ''' Gives every one of the 35 columns a value, so Save(DataTable) can copy them all without
    ''' meeting DBNull. IDs and amounts start at 0, flags at False, and text at empty. Optional
    ''' dates start at one fixed early date literal, and the two audit stamps start at the current
    ''' local time as text.
    ''' </summary>
    Public Sub SetDefaultRowValues(ByVal Row As DataRow)

        ' SalesID stays 0 only until Save(DataTable) inserts the row and writes the database key
        ' back into it.
        Row!SalesID = 0
        Row!ProfileID = 0
        Row!WorkingWithProfileID = 0
        Row!ReferredByProfileID = 0
        Row!ItemNum = 0
        Row!Probability = ""
        Row!EsitmatedClose = #1/1/1900#
        Row!EstimatedAmount = 0
        Row!Descr = ""
        Row!AssignedTo = 0
        Row!Closed = False
        Row!ClosedDate = #1/1/1900#
        Row!Expired = False
        Row!ExpireDate = #1/1/1900#
        Row!ActualAmount = 0
        Row!Source = ""
        Row!Lost = False
        Row!LostDate = #1/1/1900#
        Row!LostReason = ""
        Row!Started = False
        Row!DateStarted = #1/1/1900#
        ' Insert overwrites both stamps on the object before writing. The database therefore
        ' receives Insert's times, while this row keeps these values, because only SalesID is
        ' written back.
        Row!DateCreated = DateTime.Now.ToString
        Row!DateChanged = DateTime.Now.ToString
        Row!CreatedBy = ""
        Row!LastChangedBy = ""
        Row!LastChangeDate = #1/1/1900#
        Row!InitialPayment = 0
        Row!ProposalDescr = ""
        Row!RenewalAmount = 0
        Row!AgreementDescr = ""
        Row!PaymentTerms = ""
        Row!ProposalURL = ""
        Row!AgreementURL = ""
        Row!ProjectID = 0
        Row!ActualRenewalAmount = 0


    End Sub

#End Region

End Class
