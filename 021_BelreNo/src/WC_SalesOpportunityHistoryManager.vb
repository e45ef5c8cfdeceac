''' <summary>
''' Persists and loads SalesOpportunityHistory rows by building SQL text from an object's properties
''' and running it through WC_Data. Insert, Update and Delete each create their own WC_Data and
''' either join a caller's connection and transaction or run on their own, so Save can run a whole
''' list of them inside one transaction that it opens and commits. Save picks the operation for each
''' object from ObjectCollectionState, forcing Added for any object whose SalesHistoryID is 0, and
''' resets the states to Unchanged only after commit. Reads go the other way:
''' GetSalesOpportunityHistoryList selects rows by key and MapDataReaderToObject copies each present
''' column onto a new object.
''' </summary>
Public Class WC_SalesOpportunityHistoryManager
    ''' <summary>
    ''' The class holds no fields, so one instance serves any number of calls; every method creates
    ''' its own WC_Data rather than sharing one.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Writes obj as a new row and stores the return value of ExecuteInsertCommand in
    ''' obj.SalesHistoryID, so afterwards the object carries a nonzero key and a later Save no
    ''' longer forces it to Added.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_SalesOpportunityHistory, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Both stamps are set from the clock on every insert, overwriting whatever the caller put
        ' there; the round trip through ToString and CDate drops the fraction of a second, because
        ' the default DateTime string has whole seconds only.
        obj.DateCreated = CDate(DateTime.Now.ToString)
        obj.DateChanged = CDate(DateTime.Now.ToString)
        Try
            ' The column list and the VALUES list are built in the same order and must stay
            ' aligned one to one; numeric fields go in through ToString, while strings, dates and
            ' booleans go through the WC_Data helpers. Column names such as EsitmatedClose must
            ' match the table exactly as spelled here.
            Dim Command As String = "Insert Into SalesOpportunityHistory(SalesID, ProfileID, WorkingWithProfileID, ReferredByProfileID, ItemNum, Probability, EsitmatedClose, EstimatedAmount, Descr, AssignedTo, Closed, ClosedDate, Expired, ExpireDate, ActualAmount, Source, Lost, LostDate, LostReason, Started, DateStarted, DateCreated, DateChanged, CreatedBy, LastChangedBy, LastChangeDate, InitialPayment, ProposalDescr, RenewalAmount, AgreementDescr, PaymentTerms, ProposalURL, AgreementURL, ProjectID, DateInserted, ActualRenewalAmount)VALUES(" & obj.SalesID.ToString & ", " & obj.ProfileID.ToString & ", " & obj.WorkingWithProfileID.ToString & ", " & obj.ReferredByProfileID.ToString & ", " & obj.ItemNum.ToString & ", " & WC_Data.GetStringSQLValue(obj.Probability) & ", " & WC_Data.GetDateSQLValue(obj.EsitmatedClose) & ", " & obj.EstimatedAmount.ToString & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & obj.AssignedTo.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", " & WC_Data.GetDateSQLValue(obj.ClosedDate) & ", " & WC_Data.GetBooleanSQLValue(obj.Expired) & ", " & WC_Data.GetDateSQLValue(obj.ExpireDate) & ", " & obj.ActualAmount.ToString & ", " & WC_Data.GetStringSQLValue(obj.Source) & ", " & WC_Data.GetBooleanSQLValue(obj.Lost) & ", " & WC_Data.GetDateSQLValue(obj.LostDate) & ", " & WC_Data.GetStringSQLValue(obj.LostReason) & ", " & WC_Data.GetBooleanSQLValue(obj.Started) & ", " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.CreatedBy) & ", " & WC_Data.GetStringSQLValue(obj.LastChangedBy) & ", " & WC_Data.GetDateSQLValue(obj.LastChangeDate) & ", " & obj.InitialPayment.ToString & ", " & WC_Data.GetStringSQLValue(obj.ProposalDescr) & ", " & obj.RenewalAmount.ToString & ", " & WC_Data.GetStringSQLValue(obj.AgreementDescr) & ", " & WC_Data.GetStringSQLValue(obj.PaymentTerms) & ", " & WC_Data.GetStringSQLValue(obj.ProposalURL) & ", " & WC_Data.GetStringSQLValue(obj.AgreementURL) & ", " & obj.ProjectID.ToString & ", " & WC_Data.GetDateSQLValue(obj.DateInserted) & ", " & obj.ActualRenewalAmount.ToString & ")"
            Dim db As New WC_Data("")
            ' Only a non-null connection switches to the caller's transaction; a transaction
            ' passed without its connection is ignored and the command runs with Nothing for both.
            If TransactionConnection IsNot Nothing Then
                obj.SalesHistoryID = db.ExecuteInsertCommand(Command, TransactionConnection, TransactionObject)
            Else
                obj.SalesHistoryID = db.ExecuteInsertCommand(Command, Nothing, Nothing)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose SalesHistoryID matches obj, including DateCreated and
    ''' CreatedBy, so obj must hold the full record (for example one loaded through
    ''' GetSalesOpportunityHistoryList); any field left at its default is written as that default.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_SalesOpportunityHistory, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed here; DateCreated is written back from whatever obj
        ' already holds.
        obj.DateChanged = CDate(DateTime.Now.ToString)
        Try
            ' The WHERE clause uses SalesHistoryID alone; if no row has that key, the statement
            ' itself affects no rows.
            Dim Command As String = "Update SalesOpportunityHistory Set SalesID = " & obj.SalesID.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", WorkingWithProfileID = " & obj.WorkingWithProfileID.ToString & ", ReferredByProfileID = " & obj.ReferredByProfileID.ToString & ", ItemNum = " & obj.ItemNum.ToString & ", Probability = " & WC_Data.GetStringSQLValue(obj.Probability) & ", EsitmatedClose = " & WC_Data.GetDateSQLValue(obj.EsitmatedClose) & ", EstimatedAmount = " & obj.EstimatedAmount.ToString & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", AssignedTo = " & obj.AssignedTo.ToString & ", Closed = " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", ClosedDate = " & WC_Data.GetDateSQLValue(obj.ClosedDate) & ", Expired = " & WC_Data.GetBooleanSQLValue(obj.Expired) & ", ExpireDate = " & WC_Data.GetDateSQLValue(obj.ExpireDate) & ", ActualAmount = " & obj.ActualAmount.ToString & ", Source = " & WC_Data.GetStringSQLValue(obj.Source) & ", Lost = " & WC_Data.GetBooleanSQLValue(obj.Lost) & ", LostDate = " & WC_Data.GetDateSQLValue(obj.LostDate) & ", LostReason = " & WC_Data.GetStringSQLValue(obj.LostReason) & ", Started = " & WC_Data.GetBooleanSQLValue(obj.Started) & ", DateStarted = " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", CreatedBy = " & WC_Data.GetStringSQLValue(obj.CreatedBy) & ", LastChangedBy = " & WC_Data.GetStringSQLValue(obj.LastChangedBy) & ", LastChangeDate = " & WC_Data.GetDateSQLValue(obj.LastChangeDate) & ", InitialPayment = " & obj.InitialPayment.ToString & ", ProposalDescr = " & WC_Data.GetStringSQLValue(obj.ProposalDescr) & ", RenewalAmount = " & obj.RenewalAmount.ToString & ", AgreementDescr = " & WC_Data.GetStringSQLValue(obj.AgreementDescr) & ", PaymentTerms = " & WC_Data.GetStringSQLValue(obj.PaymentTerms) & ", ProposalURL = " & WC_Data.GetStringSQLValue(obj.ProposalURL) & ", AgreementURL = " & WC_Data.GetStringSQLValue(obj.AgreementURL) & ", ProjectID = " & obj.ProjectID.ToString & ", DateInserted = " & WC_Data.GetDateSQLValue(obj.DateInserted) & ", ActualRenewalAmount = " & obj.ActualRenewalAmount.ToString & " Where SalesHistoryID = " & obj.SalesHistoryID.ToString
            Dim db As New WC_Data("")
            ' Same rule as Insert: the transaction is used only together with a non-null
            ' connection.
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(Command, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(Command, Nothing, Nothing)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row by SalesHistoryID alone; no other property of obj is read, so an object that
    ''' holds just its key is enough.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_SalesOpportunityHistory, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Command As String = "Delete From SalesOpportunityHistory Where SalesHistoryID = " & obj.SalesHistoryID.ToString
            Dim db As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                db.ExecuteDeleteCommand(Command, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(Command, Nothing, Nothing)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a batch of in-memory changes as one unit: all inserts, updates and deletes share one
    ''' connection and one transaction, so either the whole batch is committed or the rollback
    ''' helper is handed the transaction together with the exception.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_SalesOpportunityHistory))
        Dim db As New WC_Data("")
        db.Connection.Open()
        ' The transaction is opened with ReadUncommitted isolation and passed, along with
        ' db.Connection, to each Insert, Update and Delete; passing the connection is what makes
        ' them join it instead of running on their own.
        Dim TransactionObject As SqlClient.SqlTransaction = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Dim obj As WelviNo.WC_SalesOpportunityHistory
        Try
            For Each obj In objCollection
                ' An ID of 0 marks an object never stored, so it is forced to Added whatever its
                ' state was; for example, a new object left at Modified or Removed with
                ' SalesHistoryID 0 is still inserted.
                If obj.SalesHistoryID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' States other than Added, Modified and Removed, such as Unchanged, match no case
                ' and send nothing to the database.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, TransactionObject)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, TransactionObject)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, TransactionObject)
                End Select
            Next
            ' Commit happens once, after the whole list has gone through; any exception before it
            ' skips both the commit and the state reset below.
            TransactionObject.Commit()

            ' Every object is marked Unchanged, removed ones included; they stay in the list, so a
            ' repeat Save with the same list skips them.
            For Each storedObj As WelviNo.WC_SalesOpportunityHistory In objCollection
                storedObj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' After a rollback, objects inserted earlier in the loop keep the SalesHistoryID they
            ' were given and still hold Added, since the reset above was skipped.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            ' Disposal runs on both the committed and the failed path.
            db.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns one object per matching row: an ID with no row is simply absent, a duplicate ID
    ''' yields its row once, and with no ORDER BY the result order is not tied to the order of
    ''' SalesHistoryIDs.
    ''' </summary>
    Public Function GetSalesOpportunityHistoryList(ByVal SalesHistoryIDs As List(Of Integer)) As List(Of WelviNo.WC_SalesOpportunityHistory)
        Dim SalesOpportunityHistoryList As New List(Of WelviNo.WC_SalesOpportunityHistory)
        Dim db As New WC_Data("")
        Try
            ' An empty ID list returns an empty list without touching the database, which also
            ' keeps an empty IN () out of the SQL.
            If SalesHistoryIDs.Count > 0 Then
                Dim Command As String = "Select * From SalesOpportunityHistory Where SalesHistoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SalesHistoryIDs, False) & ")"
                db.OpenDataReader(Command, CommandType.Text, Nothing)
                While db.DataReader.Read
                    Dim obj As New WelviNo.WC_SalesOpportunityHistory
                    MapDataReaderToObject(db.DataReader, obj)
                    ' Called after mapping, so whatever it records reflects the row as read rather
                    ' than the defaults of a freshly created object.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    SalesOpportunityHistoryList.Add(obj)
                End While
                db.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs even when the read throws, so db is disposed on every path before the exception
            ' reaches the caller.
            db.Dispose()
        End Try
        Return SalesOpportunityHistoryList
    End Function

    ''' <summary>
    ''' Copies each column the reader actually has onto obj and leaves every other property
    ''' untouched, so it also works with narrower selects; for example, a reader with only
    ''' SalesHistoryID and Descr sets those two and keeps the rest of obj as it was. It reads the
    ''' current row only and never advances the reader.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_SalesOpportunityHistory)
        If WC_Data.DataReaderHasColumn("SalesHistoryID", DataReader) = True Then
            obj.SalesHistoryID = CInt(WC_Data.GetDataReaderItemValue("SalesHistoryID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then
            obj.SalesID = CInt(WC_Data.GetDataReaderItemValue("SalesID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("WorkingWithProfileID", DataReader) = True Then
            obj.WorkingWithProfileID = CInt(WC_Data.GetDataReaderItemValue("WorkingWithProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ReferredByProfileID", DataReader) = True Then
            obj.ReferredByProfileID = CInt(WC_Data.GetDataReaderItemValue("ReferredByProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = CInt(WC_Data.GetDataReaderItemValue("ItemNum", DataReader))
        End If
        ' Probability is held as text: it is read with CStr here and written with
        ' GetStringSQLValue, not as a number.
        If WC_Data.DataReaderHasColumn("Probability", DataReader) = True Then
            obj.Probability = CStr(WC_Data.GetDataReaderItemValue("Probability", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EsitmatedClose", DataReader) = True Then
            obj.EsitmatedClose = CDate(WC_Data.GetDataReaderItemValue("EsitmatedClose", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EstimatedAmount", DataReader) = True Then
            obj.EstimatedAmount = CDbl(WC_Data.GetDataReaderItemValue("EstimatedAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then
            obj.AssignedTo = CInt(WC_Data.GetDataReaderItemValue("AssignedTo", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then
            obj.Closed = CBool(WC_Data.GetDataReaderItemValue("Closed", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ClosedDate", DataReader) = True Then
            obj.ClosedDate = CDate(WC_Data.GetDataReaderItemValue("ClosedDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Expired", DataReader) = True Then
            obj.Expired = CBool(WC_Data.GetDataReaderItemValue("Expired", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ExpireDate", DataReader) = True Then
            obj.ExpireDate = CDate(WC_Data.GetDataReaderItemValue("ExpireDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActualAmount", DataReader) = True Then
            obj.ActualAmount = CDbl(WC_Data.GetDataReaderItemValue("ActualAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Source", DataReader) = True Then
            obj.Source = CStr(WC_Data.GetDataReaderItemValue("Source", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Lost", DataReader) = True Then
            obj.Lost = CBool(WC_Data.GetDataReaderItemValue("Lost", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("LostDate", DataReader) = True Then
            obj.LostDate = CDate(WC_Data.GetDataReaderItemValue("LostDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("LostReason", DataReader) = True Then
            obj.LostReason = CStr(WC_Data.GetDataReaderItemValue("LostReason", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Started", DataReader) = True Then
            obj.Started = CBool(WC_Data.GetDataReaderItemValue("Started", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateStarted", DataReader) = True Then
            obj.DateStarted = CDate(WC_Data.GetDataReaderItemValue("DateStarted", DataReader))
        End If
        ' The stored DateCreated and DateChanged replace anything already on obj, so a loaded
        ' object carries those stamps into a later Update.
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CreatedBy", DataReader) = True Then
            obj.CreatedBy = CStr(WC_Data.GetDataReaderItemValue("CreatedBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("LastChangedBy", DataReader) = True Then
            obj.LastChangedBy = CStr(WC_Data.GetDataReaderItemValue("LastChangedBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("LastChangeDate", DataReader) = True Then
            obj.LastChangeDate = CDate(WC_Data.GetDataReaderItemValue("LastChangeDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("InitialPayment", DataReader) = True Then
            obj.InitialPayment = CDbl(WC_Data.GetDataReaderItemValue("InitialPayment", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProposalDescr", DataReader) = True Then
            obj.ProposalDescr = CStr(WC_Data.GetDataReaderItemValue("ProposalDescr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("RenewalAmount", DataReader) = True Then
            obj.RenewalAmount = CDbl(WC_Data.GetDataReaderItemValue("RenewalAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AgreementDescr", DataReader) = True Then
            obj.AgreementDescr = CStr(WC_Data.GetDataReaderItemValue("AgreementDescr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PaymentTerms", DataReader) = True Then
            obj.PaymentTerms = CStr(WC_Data.GetDataReaderItemValue("PaymentTerms", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProposalURL", DataReader) = True Then
            obj.ProposalURL = CStr(WC_Data.GetDataReaderItemValue("ProposalURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AgreementURL", DataReader) = True Then
            obj.AgreementURL = CStr(WC_Data.GetDataReaderItemValue("AgreementURL", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then
            obj.ProjectID = CInt(WC_Data.GetDataReaderItemValue("ProjectID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateInserted", DataReader) = True Then
            obj.DateInserted = CDate(WC_Data.GetDataReaderItemValue("DateInserted", DataReader))
        End If
        ' ActualRenewalAmount is the last column mapped; a column added to the table also needs an
        ' entry here and in both the Insert and the Update statements, or it is neither loaded nor
        ' saved.
        If WC_Data.DataReaderHasColumn("ActualRenewalAmount", DataReader) = True Then
            obj.ActualRenewalAmount = CDbl(WC_Data.GetDataReaderItemValue("ActualRenewalAmount", DataReader))
        End If
    End Sub
End Class
