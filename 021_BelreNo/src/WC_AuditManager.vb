' Keeps the Audit table and its detail rows in step with changes made to other tables. Insert,
' Update and Delete each write one Audit row, either on the caller's connection and transaction or
' on a fresh WC_Data, and the two Save overloads batch them inside a single transaction. The
' CreateAuditRecords entry points normally go through the _ASYNC methods, which package their
' arguments and post them through WC_GatewayManager to a same-named method ending in 2 on this
' type. Those 2 methods check the per-table Settings flag via IsAuditEnabledForTable, insert the
' header Audit row, and then insert detail rows that carry the new AuditID. The header must be
' inserted first because each detail takes its AuditID from the header object that Insert has just
' filled in.
Imports WC_DataStructure = WelviNo

Public Class WC_AuditManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Chooses the audit path in CreateAuditRecordsForDataObject: False (the default) posts through
    ''' the gateway, True writes directly on the caller's connection.
    ''' </summary>
    Private mbol_IsOfflineProcess As Boolean
    ''' <summary>
    ''' Table named "Audit", exposed by AuditTable and AuditView; it has no columns until something
    ''' fills it.
    ''' </summary>
    Private mobj_Audit As New DataTable("Audit")
    ''' <summary>
    ''' Backs AuditCollection; nothing in this class fills it unless a caller passes it to
    ''' FillAuditCollection.
    ''' </summary>
    Private mcol_AuditCollection As New ObjectModel.ObservableCollection(Of WC_DataStructure.WC_Audit)

    ' --------------------------------------------
    ' ---------------- AUDIT ---------------------
    ' --------------------------------------------


    Public Property IsOfflineProcess() As Boolean
        Get
            Return mbol_IsOfflineProcess
        End Get
        Set(ByVal value As Boolean)
            mbol_IsOfflineProcess = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a literal INSERT statement and runs it either on the caller's transaction or on its
    ''' own connection. It then writes the value returned by ExecuteInsertCommand into obj.AuditID,
    ''' which is the ID every detail row and Save(Table) read back afterwards.
    ''' </summary>
    Public Sub Insert(obj As WC_DataStructure.WC_Audit, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        'THIS WILL INSERT DATA INTO THE AUDIT TABLE AND SET THE AUDITID OF THE RECORD INSERTED. IF NOT IN TRANSACTION, BOTH
        'connection AND sqlTrans WILL BE NOTHING

        Dim sSQL As String = Nothing
        Dim intAuditID As Integer
        Dim db As WC_Data

        Try

            ' With a transaction connection, the WC_Data is built from that connection's string so
            ' it points at the same database; the command itself still runs on the passed
            ' connection below.
            If TransactionConnection Is Nothing = False Then
                db = New WC_Data(TransactionConnection.ConnectionString)
            Else
                db = New WC_Data("")
            End If


            ' AuditID is not in the column list, so the database assigns it; AuditDate keeps its
            ' time of day through GetDateSQLValueWithTime.
            sSQL = "Insert Into Audit(TableName, KeyValue, KeyName, AuditAction, AuditDate, UserNum, Notes, ProfileHTID)" &
                   "VALUES(" & WC_Data.GetStringSQLValue(obj.TableName) &
                   ", " & obj.KeyValue.ToString &
                   ", " & WC_Data.GetStringSQLValue(obj.KeyName) &
                   ", " & WC_Data.GetStringSQLValue(obj.AuditAction) &
                   ", " & WC_Data.GetDateSQLValueWithTime(obj.AuditDate) &
                   ", " & obj.UserNum.ToString &
                   ", " & WC_Data.GetStringSQLValue(obj.Notes) &
                   ", " & obj.ProfileHTID.ToString &
                   ")"


            If TransactionConnection Is Nothing = False Then
                ' Passing both connection and transaction enlists the insert in the caller's unit
                ' of work, so rolling that back also removes this audit row.
                intAuditID = db.ExecuteInsertCommand(sSQL, TransactionConnection, TransactionObject)
            Else
                intAuditID = db.ExecuteInsertCommand(sSQL)
            End If

            ' From here on obj carries its stored ID; detail inserts and Save(Table) depend on
            ' this assignment having happened.
            obj.AuditID = intAuditID



            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose AuditID matches obj.AuditID with obj's current
    ''' values, so any field left unset on obj is written as its default rather than preserved.
    ''' </summary>
    Public Sub Update(obj As WC_DataStructure.WC_Audit, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Dim sSQL As String = Nothing
        Dim db As WC_Data

        Try

            sSQL = "Update Audit" &
                   " Set TableName = " & WC_Data.GetStringSQLValue(obj.TableName) &
                   ", KeyValue = " & obj.KeyValue.ToString &
                   ", KeyName = " & WC_Data.GetStringSQLValue(obj.KeyName) &
                   ", AuditAction = " & WC_Data.GetStringSQLValue(obj.AuditAction) &
                   ", AuditDate = " & WC_Data.GetDateSQLValue(obj.AuditDate) &
                   ", UserNum = " & obj.UserNum.ToString &
                   ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) &
                   ", ProfileHTID = " & obj.ProfileHTID.ToString &
                   " Where AuditID = " & obj.AuditID.ToString


            ' The empty connection string is used in both branches; when a transaction is passed,
            ' the command still runs on that connection.
            db = New WC_Data("")

            If TransactionConnection Is Nothing = False Then
                db.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(sSQL)
            End If

            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only obj.AuditID is read; the other fields of obj play no part in the delete.
    ''' </summary>
    Public Sub Delete(obj As WC_DataStructure.WC_Audit, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Dim sSQL As String = Nothing
        Dim db As WC_Data

        Try

            sSQL = "Delete From Audit Where AuditID = " & obj.AuditID.ToString
            db = New WC_Data("")

            If TransactionConnection Is Nothing = False Then
                db.ExecuteDeleteCommand(sSQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(sSQL)
            End If

            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes a whole collection in one ReadUncommitted transaction, dispatching each item by its
    ''' ObjectCollectionState. Items are reset to Unchanged only after the commit succeeds, so a
    ''' failure leaves their states as they were.
    ''' </summary>
    Public Sub Save(objCollection As ObjectModel.ObservableCollection(Of WC_DataStructure.WC_Audit))

        Dim db As WC_Data
        Dim sqlTrans As SqlClient.SqlTransaction

        db = New WC_Data("")
        ' The connection must be open before BeginTransaction; the same connection and transaction
        ' are then handed to every Insert, Update and Delete call.
        db.Connection.Open()

        sqlTrans = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            For Each obj In objCollection
                ' An item with AuditID 0 has never been stored, so it is forced to Added whatever
                ' its flag says; for example, a new item flagged Removed is inserted rather than
                ' deleted.
                If obj.AuditID = 0 Then obj.ObjectCollectionState = WC_DataStructure.WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Items that are Unchanged match no case and are skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructure.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, sqlTrans)
                    Case WC_DataStructure.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, sqlTrans)
                    Case WC_DataStructure.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, sqlTrans)
                End Select
            Next

            ' Commit runs before the state reset, so if the commit throws, no item is marked
            ' Unchanged.
            sqlTrans.Commit()

            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructure.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next


        Catch ex As Exception

            ' Rolls back everything written in the loop; the exception is handed to the helper
            ' along with the transaction.
            WC_SQLTransaction.RollBackTransaction(sqlTrans, ex)

        Finally

            ' Runs on success and on failure, closing the shared connection opened above.
            db.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Same transaction pattern as the collection overload, but driven by DataRowState. Each
    ''' changed row is copied into a WC_Audit from its Current version and sent to Insert, Update or
    ''' Delete. Rows the table holds as Unchanged are skipped.
    ''' </summary>
    Public Sub Save(Table As DataTable)

        Dim db As WC_Data
        Dim sqlTrans As SqlClient.SqlTransaction

        db = New WC_Data("")
        db.Connection.Open()

        sqlTrans = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            For Each Dr As DataRow In Table.Rows
                Dim obj As New WC_DataStructure.WC_Audit

                ' For an Unchanged row obj stays empty, and the Select below has no Unchanged
                ' case, so nothing is sent.
                If Dr.RowState <> DataRowState.Unchanged Then
                    ' Delete needs only the key, so AuditID is the only field copied for a deleted
                    ' row.
                    If Dr.RowState = DataRowState.Deleted Then
                        obj.AuditID = CInt(WC_Data.GetDataRowItemValue("AuditID", Dr, DataRowVersion.Current))
                    Else
                        obj.AuditID = CInt(WC_Data.GetDataRowItemValue("AuditID", Dr, DataRowVersion.Current))
                        obj.TableName = CStr(WC_Data.GetDataRowItemValue("TableName", Dr, DataRowVersion.Current))
                        obj.KeyValue = CInt(WC_Data.GetDataRowItemValue("KeyValue", Dr, DataRowVersion.Current))
                        obj.KeyName = CStr(WC_Data.GetDataRowItemValue("KeyName", Dr, DataRowVersion.Current))
                        obj.AuditAction = CStr(WC_Data.GetDataRowItemValue("AuditAction", Dr, DataRowVersion.Current))
                        obj.AuditDate = CDate(WC_Data.GetDataRowItemValue("AuditDate", Dr, DataRowVersion.Current))
                        obj.UserNum = CInt(WC_Data.GetDataRowItemValue("UserNum", Dr, DataRowVersion.Current))
                        obj.Notes = CStr(WC_Data.GetDataRowItemValue("Notes", Dr, DataRowVersion.Current))
                        obj.ProfileHTID = CInt(WC_Data.GetDataRowItemValue("ProfileHTID", Dr, DataRowVersion.Current))
                    End If
                End If
                Select Case Dr.RowState
                    Case DataRowState.Added
                        Insert(obj, db.Connection, sqlTrans)
                        ' Copies the database-assigned ID into the row, so the in-memory table
                        ' holds the same key as the stored record.
                        Dr("AuditID") = obj.AuditID

                    Case DataRowState.Deleted
                        Delete(obj, db.Connection, sqlTrans)

                    Case DataRowState.Modified
                        Update(obj, db.Connection, sqlTrans)

                End Select
            Next

            ' All inserts, updates and deletes for the table commit together or, through the
            ' catch, roll back together.
            sqlTrans.Commit()

        Catch ex As Exception

            WC_SQLTransaction.RollBackTransaction(sqlTrans, ex)

        Finally

            db.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Online (IsOfflineProcess False), this hands the work to the gateway methods and returns. For
    ''' Update it first turns obj into a one-row table of original and current values. Offline, it
    ''' writes the header and details itself on the caller's connection and transaction.
    ''' </summary>
    Public Sub CreateAuditRecordsForDataObject(obj As Object, AuditActionType As WC_DataStructure.WC_Audit.AuditActionTypeEnum, TableName As String, KeyName As String _
                                               , KeyValue As Integer, Notes As String, UserNum As Integer, Optional TransactionConnection As SqlClient.SqlConnection = Nothing _
                                               , Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        If IsOfflineProcess = False Then

            If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update Then
                ' The row's Original version holds obj's original property values and its Current
                ' version holds the present ones, which is exactly what
                ' CreateAuditRecordsForUpdate_ASYNC compares; the key is read from the column
                ' named KeyName, so KeyValue is not passed on.
                Dim datTable As DataTable = DataObjectToDataTable(obj)
                CreateAuditRecordsForUpdate_ASYNC(datTable, KeyName, TableName, UserNum, Notes)
            Else
                ' Insert and Delete are routed on to the dedicated insert and delete gateway
                ' methods by CreateAuditRecordsForDataObject_ASYNC.
                CreateAuditRecordsForDataObject_ASYNC(obj, AuditActionType, TableName, KeyName, KeyValue, Notes, UserNum)
            End If

            Return
        End If

        'FIGURE OUT IF WE ARE AUDITING A TABLE
        Dim blnAuditTable As Boolean = False

        Select Case TableName.ToLower
            Case "profile"
                If AuditProfile() = True Then blnAuditTable = True
            Case "billing"
                If AuditBilling() = True Then blnAuditTable = True
            Case "invoice", "invoicelineitem"
                If AuditInvoice() = True Then blnAuditTable = True
            Case "invoicepayments", "paymentheader"
                If AuditPayment() = True Then blnAuditTable = True
            Case "adjustments"
                If AuditAdjustment() = True Then blnAuditTable = True
            Case "salesopportunity"
                If AuditSalesOpportunity() = True Then blnAuditTable = True
            Case "tasks"
                If AuditTask() = True Then blnAuditTable = True
            Case "affpro"
                If AuditAffiliation() = True Then blnAuditTable = True
        End Select

        ' On the offline path, writing depends on the invoice flag, read on the caller's
        ' connection and transaction when they are given.
        If AuditInvoice(TransactionConnection, TransactionObject) = True Then

            Dim AuditManager As WC_AuditManager = Nothing
            Dim AuditDetailManager As WC_AuditDetailManager = Nothing

            ' AuditManager is always Nothing at this point, so both managers are created fresh and
            ' given this instance's connection string.
            If AuditManager Is Nothing Then
                AuditManager = New WC_AuditManager
                AuditDetailManager = New WC_AuditDetailManager

                AuditManager.ConnectionString = Me.ConnectionString
                AuditDetailManager.ConnectionString = Me.ConnectionString
            End If

            ' ProfileHTID is not set, so the row stores whatever a new WC_Audit holds for it.
            Dim objAudit As New WC_DataStructure.WC_Audit
            objAudit.AuditAction = ConvertAuditActionTypeToString(AuditActionType)
            objAudit.AuditDate = Date.Now
            objAudit.KeyName = KeyName
            objAudit.KeyValue = KeyValue
            objAudit.Notes = Notes
            objAudit.TableName = TableName
            objAudit.UserNum = UserNum

            ' The header goes in first so that objAudit.AuditID is filled before any detail row
            ' copies it.
            AuditManager.Insert(objAudit, TransactionConnection, TransactionObject)

            ' One detail object is reused for every property; each Insert writes its field values
            ' as they stand at that moment.
            Dim objAuditDetail As New WC_DataStructure.WC_AuditDetail

            'OK, WE KNOW WE MUST AUDIT, FIGURE OUT WHAT PROPERTIES OF THE DATA OBJECT WE WILL NEED TO AUDIT
            Dim objPropertyCollection As List(Of WC_DataStructure.WC_DataStructureProperty) = Nothing

            ' Update audits only the persisted properties that changed; any other action audits
            ' every persisted property.
            If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update Then
                objPropertyCollection = obj.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges
            Else
                objPropertyCollection = obj.GetAllObjectPropertiesThatRequireDatabasePersistence
            End If

            For Each objProperty In objPropertyCollection

                Dim objValue As Object = obj.GetObjectPropertyValue(objProperty.PropertyName)

                objAuditDetail.AuditID = objAudit.AuditID
                objAuditDetail.FieldName = objProperty.PropertyName

                ' A Nothing value is stored as an empty string, and OldValue is left empty on this
                ' path for every action.
                If objValue IsNot Nothing Then
                    objAuditDetail.NewValue = objValue.ToString
                Else
                    objAuditDetail.NewValue = ""
                End If
                objAuditDetail.OldValue = ""

                AuditDetailManager.Insert(objAuditDetail, TransactionConnection, TransactionObject)

            Next

        End If

    End Sub


    ''' <summary>
    ''' IsInTransaction and the transaction arguments are accepted but not used; the work always
    ''' goes through the gateway insert path.
    ''' </summary>
    Public Sub CreateAuditRecordsForInsert(KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer _
                                           , Notes As String, IsInTransaction As Boolean, Optional TransactionConnection As SqlClient.SqlConnection = Nothing _
                                           , Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        CreateAuditRecordsForInsert_ASYNC(KeyName, KeyValue, TableName, UserNum, Notes)
        Return

    End Sub

    ''' <summary>
    ''' As with the insert entry point, the transaction arguments are ignored and the call is
    ''' forwarded to the delete gateway path.
    ''' </summary>
    Public Sub CreateAuditRecordsForDelete(KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer, Notes As String, IsInTransaction As Boolean, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        CreateAuditRecordsForDelete_ASYNC(KeyName, KeyValue, TableName, UserNum, Notes)
        Return

    End Sub


    ''' <summary>
    ''' KeyValue is not forwarded because the update path reads the key from each changed row's
    ''' KeyName column.
    ''' </summary>
    Public Sub CreateAuditRecordsForUpdate(DataTableOfUpdateChanges As DataTable, KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer, Notes As String)
        Dim manager As New WC_AuditManager
        manager.CreateAuditRecordsForUpdate_ASYNC(DataTableOfUpdateChanges, KeyName, TableName, UserNum, Notes)

    End Sub

    ''' <summary>
    ''' Insert and Delete branch off to their dedicated gateway methods; every other action value is
    ''' posted to CreateAuditRecordsForDataObject2.
    ''' </summary>
    Public Sub CreateAuditRecordsForDataObject_ASYNC(obj As Object, AuditActionType As WC_DataStructure.WC_Audit.AuditActionTypeEnum, TableName As String, KeyName As String _
                                               , KeyValue As Integer, Notes As String, UserNum As Integer)

        If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Insert Then
            CreateAuditRecordsForInsert_ASYNC(KeyName, KeyValue, TableName, UserNum, Notes)
            Return
        End If

        If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Delete Then
            CreateAuditRecordsForDelete_ASYNC(KeyName, KeyValue, TableName, UserNum, Notes)
            Return
        End If

        'REMOTE CALL TO CREATE THE AUDIT
        Dim objRemote As New WC_GatewayManager
        ' The gateway names the target namespace, type, method and parameters as strings; renaming
        ' CreateAuditRecordsForDataObject2 or its parameters breaks this call without any compile
        ' error.
        objRemote.ConnectionString = Me.ConnectionString
        objRemote.AssemblyNamespace = "BelreNo"
        objRemote.TypeName = "WC_AuditManager"
        objRemote.MethodName = "CreateAuditRecordsForDataObject2"
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("obj", obj))
        ' The runtime type name of obj is sent alongside it under its own parameter name.
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("ParamType_obj", obj.GetType().Name))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("AuditActionType", AuditActionType))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("TableName", TableName))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("KeyName", KeyName))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("KeyValue", KeyValue))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("Notes", Notes))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("UserNum", UserNum))
        objRemote.IsInternalGatewayCall = True
        objRemote.UseLocalhostForDebugging = True
        objRemote.PostRemoteGatewayFunction(True)

    End Sub

    ''' <summary>
    ''' Sends only the key, table and user details; CreateAuditRecordsForInsert2 reads the inserted
    ''' row itself, so this must run after the row exists in the database.
    ''' </summary>
    Public Sub CreateAuditRecordsForInsert_ASYNC(KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer _
                                           , Notes As String)

        'THERE SHOULD BE NO EVIDENCE IN THIS MEHTOD OF TRANS LOGIC OR PASSING OF CONNECTIONS AS WE ARE IN TRANSMODE IN CALLEE AND
        'DONT CONTROL THESE THINGS THERE

        Dim objRemote As New WC_GatewayManager
        objRemote.ConnectionString = Me.ConnectionString
        objRemote.AssemblyNamespace = "BelreNo"
        objRemote.TypeName = "WC_AuditManager"
        objRemote.MethodName = "CreateAuditRecordsForInsert2"
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("KeyName", KeyName))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("KeyValue", KeyValue))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("TableName", TableName))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("UserNum", UserNum))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("Notes", Notes))
        ' Sent as False whatever the caller's situation, so the receiving method writes on its own
        ' connections.
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("IsInTransaction", False))
        objRemote.IsInternalGatewayCall = True
        objRemote.UseLocalhostForDebugging = True
        objRemote.PostRemoteGatewayFunction(True)


    End Sub

    ''' <summary>
    ''' Reads the rows to be deleted and sends that snapshot to CreateAuditRecordsForDelete2. It
    ''' must therefore run before the delete: if the row is already gone, the table is empty, and
    ''' the remote side writes a header with no details.
    ''' </summary>
    Public Sub CreateAuditRecordsForDelete_ASYNC(KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer, Notes As String)

        'THERE SHOULD BE NO EVIDENCE IN THIS MEHTOD OF TRANS LOGIC OR PASSING OF CONNECTIONS AS WE ARE IN TRANSMODE IN CALLEE AND
        'DONT CONTROL THESE THINGS THERE
        Dim db As WC_Data = InitializeDataAccessLayer()
        Dim DataTableOfRecords As New DataTable
        ' Identifiers are bracket-quoted and the integer key is appended as digits; for example,
        ' table Invoice, key InvoiceID and value 42 give Select * From [Invoice] Where
        ' [InvoiceID]=42.
        Dim sSQL = "Select * From " & QuoteSqlIdentifier(TableName) & " Where " & QuoteSqlIdentifier(KeyName) & "=" & KeyValue

        Dim daAuditCollection As SqlClient.SqlDataAdapter = db.GetDataAdapter(sSQL)
        daAuditCollection.Fill(DataTableOfRecords)
        ' The reader connection is released before the gateway call; only the filled DataTable is
        ' sent on.
        db.Dispose()

        Dim objRemote As New WC_GatewayManager
        objRemote.ConnectionString = Me.ConnectionString
        objRemote.AssemblyNamespace = "BelreNo"
        objRemote.TypeName = "WC_AuditManager"
        objRemote.MethodName = "CreateAuditRecordsForDelete2"
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("DataTableOfRecords", DataTableOfRecords))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("KeyName", KeyName))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("KeyValue", KeyValue))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("TableName", TableName))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("UserNum", UserNum))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("Notes", Notes))
        objRemote.Params.Add(New WC_DataStructure.WC_NameValue("IsInTransaction", False))
        objRemote.IsInternalGatewayCall = True
        objRemote.UseLocalhostForDebugging = True
        objRemote.PostRemoteGatewayFunction(True)


    End Sub

    ''' <summary>
    ''' Compares the Current and Original versions of every column in each changed row as strings
    ''' and collects one WC_AuditDetail per difference. The header and the detail list are posted to
    ''' CreateAuditRecordsForUpdate2 only when at least one difference is found.
    ''' </summary>
    Public Function CreateAuditRecordsForUpdate_ASYNC(DataTableOfUpdateChanges As DataTable, KeyName As String, TableName As String, UserNum As Integer, Notes As String) As String
        Try

            Dim AuditDetailCollection As New List(Of WC_DataStructure.WC_AuditDetail)
            Dim Audit As New WC_DataStructure.WC_Audit

            For Each dr As DataRow In DataTableOfUpdateChanges.GetChanges.Rows

                ' A single Audit object is reused, so with several changed rows the posted header
                ' holds the last row's key, while the detail list holds differences from all of
                ' them.
                Audit.AuditAction = "Update"
                Audit.AuditDate = Date.Now.ToString
                Audit.KeyName = KeyName
                ' The table must contain a column whose name equals KeyName, or this lookup
                ' throws.
                Audit.KeyValue = dr(KeyName)
                Audit.Notes = Notes
                Audit.TableName = TableName
                Audit.UserNum = UserNum

                For i As Integer = 0 To DataTableOfUpdateChanges.Columns.Count - 1
                    ' Worked case: Amount original 10, current 12 gives a detail with Amount,
                    ' OldValue "10", NewValue "12"; columns whose strings match produce nothing.
                    If dr.HasVersion(DataRowVersion.Original) Then
                        If dr(i, DataRowVersion.Current).ToString <> dr(i, DataRowVersion.Original).ToString Then

                            Dim AuditDetail = New WC_DataStructure.WC_AuditDetail
                            ' AuditID is still 0 here; CreateAuditRecordsForUpdate2 replaces it on
                            ' every detail once the header has been inserted.
                            AuditDetail.AuditID = Audit.AuditID
                            AuditDetail.FieldName = DataTableOfUpdateChanges.Columns(i).ColumnName
                            AuditDetail.NewValue = dr(i, DataRowVersion.Current).ToString
                            AuditDetail.OldValue = dr(i, DataRowVersion.Original).ToString
                            AuditDetailCollection.Add(AuditDetail)

                        End If

                    Else

                        ' A row with no Original version, such as one added since the last
                        ' AcceptChanges, records every column with an empty old value.
                        Dim AuditDetail = New WC_DataStructure.WC_AuditDetail
                        AuditDetail.AuditID = Audit.AuditID
                        AuditDetail.FieldName = DataTableOfUpdateChanges.Columns(i).ColumnName
                        AuditDetail.NewValue = dr(i, DataRowVersion.Current).ToString
                        AuditDetail.OldValue = ""
                        AuditDetailCollection.Add(AuditDetail)

                    End If
                Next
            Next

            ' When no column differs, nothing is posted, and no Audit header is created either.
            If AuditDetailCollection.Count > 0 Then

                'INSERT AUDIT RECORD AND REMOTE CALL TO CREATE AUDIT DETAILS
                Dim objRemote As New WC_GatewayManager
                objRemote.ConnectionString = ConnectionString
                objRemote.AssemblyNamespace = "BelreNo"
                objRemote.TypeName = "WC_AuditManager"
                objRemote.MethodName = "CreateAuditRecordsForUpdate2"
                objRemote.Params.Add(New WC_DataStructure.WC_NameValue("Audit", Audit))
                objRemote.Params.Add(New WC_DataStructure.WC_NameValue("AuditDetails", AuditDetailCollection))
                objRemote.IsInternalGatewayCall = True
                objRemote.UseLocalhostForDebugging = True
                objRemote.PostRemoteGatewayFunction(True)

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Receiving end of the data-object gateway call. It exits at once when the table's Settings
    ''' flag is off, otherwise inserts the header and one detail per chosen property. Insert records
    ''' new values, Update records new and original, and Delete records original values only.
    ''' </summary>
    Public Sub CreateAuditRecordsForDataObject2(obj As Object, AuditActionType As WC_DataStructure.WC_Audit.AuditActionTypeEnum, TableName As String, KeyName As String _
                                               , KeyValue As Integer, Notes As String, UserNum As Integer, Optional TransactionConnection As SqlClient.SqlConnection = Nothing _
                                               , Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        If IsAuditEnabledForTable(TableName) Then
            ' Skip
        Else
            Exit Sub
        End If 'IsAuditEnabledForTable(TableName)

        Try

            Dim AuditManager As WC_AuditManager = Nothing
            Dim AuditDetailManager As WC_AuditDetailManager = Nothing

            If AuditManager Is Nothing Then
                AuditManager = New WC_AuditManager
                AuditDetailManager = New WC_AuditDetailManager

            End If 'Audit Is Nothing

            Dim objAudit As New WC_DataStructure.WC_Audit
            objAudit.AuditAction = ConvertAuditActionTypeToString(AuditActionType)
            objAudit.AuditDate = Date.Now
            objAudit.KeyName = KeyName
            objAudit.KeyValue = KeyValue
            objAudit.Notes = Notes
            objAudit.TableName = TableName
            objAudit.UserNum = UserNum

            ' The header is written on the given transaction when one is passed; the detail
            ' inserts below use the same pair.
            AuditManager.Insert(objAudit, TransactionConnection, TransactionObject)

            Dim objAuditDetail As New WC_DataStructure.WC_AuditDetail

            'OK, WE KNOW WE MUST AUDIT, FIGURE OUT WHAT PROPERTIES OF THE DATA OBJECT WE WILL NEED TO AUDIT
            Dim objPropertyCollection As List(Of WC_DataStructure.WC_DataStructureProperty) = Nothing

            ' Update takes only changed persisted properties; other actions take all persisted
            ' properties.
            If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update Then
                objPropertyCollection = obj.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges
            Else
                objPropertyCollection = obj.GetAllObjectPropertiesThatRequireDatabasePersistence
            End If 'AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update

            'AUDIT ALL WRITABLE DATA FOR INSERTS AND DELETES
            If objPropertyCollection.Count = 0 Then objPropertyCollection = obj.GetAllObjectPropertiesThatAreWritable()

            'FOR DELETE AUDIT WE NEED TO SET OBJECT ORIGINAL VALUES
            If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Delete Then
                If objAuditDetail.ObjectOriginalPropertyValues.Count = 0 Then objAuditDetail.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End If 'AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Delete

            ' Each pass overwrites FieldName, NewValue and OldValue on the shared detail object
            ' before inserting it.
            For Each objProperty In objPropertyCollection

                objAuditDetail.AuditID = objAudit.AuditID
                objAuditDetail.FieldName = objProperty.PropertyName

                If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Insert Then
                    objAuditDetail.NewValue = obj.GetObjectPropertyValue(objProperty.PropertyName).ToString
                    objAuditDetail.OldValue = ""
                End If 'AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Insert

                If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update Then
                    objAuditDetail.NewValue = obj.GetObjectPropertyValue(objProperty.PropertyName).ToString
                    objAuditDetail.OldValue = obj.GetObjectPropertyOriginalValue(objProperty.PropertyName).ToString
                End If 'AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update

                If AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Delete Then
                    objAuditDetail.NewValue = ""
                    objAuditDetail.OldValue = obj.GetObjectPropertyOriginalValue(objProperty.PropertyName).ToString
                End If 'AuditActionType = WC_DataStructure.WC_Audit.AuditActionTypeEnum.Delete

                AuditDetailManager.Insert(objAuditDetail, TransactionConnection, TransactionObject)

            Next

        Catch ex As Exception
            ' The base exception's full text is wrapped in a plain Exception, so callers see one
            ' message and cannot catch the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Receiving end of the insert gateway call. After the Settings check, it writes an Insert
    ''' header, then reads the stored row by key and records every column as a new value with an
    ''' empty old value.
    ''' </summary>
    Public Sub CreateAuditRecordsForInsert2(KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer _
                                           , Notes As String, IsInTransaction As Boolean, Optional TransactionConnection As SqlClient.SqlConnection = Nothing _
                                           , Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        If IsAuditEnabledForTable(TableName) Then
            ' Skip
        Else
            Exit Sub
        End If 'IsAuditEnabledForTable(TableName)

        Try

            Dim objAudit As New WC_DataStructure.WC_Audit
            Dim objAuditDetail As WC_DataStructure.WC_AuditDetail
            Dim AuditDetailManager As WC_AuditDetailManager
            Dim objTableName As String
            Dim dtbRecord As DataTable

            objAudit.AuditAction = "Insert"
            objAudit.AuditDate = Date.Now.ToString
            objAudit.KeyName = KeyName
            objAudit.KeyValue = KeyValue
            objAudit.Notes = Notes
            objAudit.TableName = TableName
            objAudit.UserNum = UserNum

            ' Runs without a transaction, on this manager's own connection.
            Insert(objAudit)

            AuditDetailManager = New WC_AuditDetailManager
            AuditDetailManager.ConnectionString = Me.ConnectionString

            If TableName <> "" Then

                ' With (NOLOCK) reads without waiting on locks, so a row written inside a caller's
                ' still-open transaction can be seen here.
                objTableName = "Select * From " & QuoteSqlIdentifier(TableName) & " With (NOLOCK) Where " & QuoteSqlIdentifier(KeyName) & " = " & KeyValue.ToString

                Dim db As WC_Data = InitializeDataAccessLayer()
                dtbRecord = New DataTable
                db.GetDataAdapter(objTableName).Fill(dtbRecord)
                db.Dispose()

                For Each dr As DataRow In dtbRecord.Rows
                    ' One detail object per source row, reused across that row's columns; each
                    ' Insert writes its values as they stand.
                    objAuditDetail = New WC_DataStructure.WC_AuditDetail

                    For i As Integer = 0 To dtbRecord.Columns.Count - 1
                        objAuditDetail.AuditID = objAudit.AuditID
                        objAuditDetail.FieldName = dtbRecord.Columns(i).ColumnName
                        objAuditDetail.NewValue = dr(i).ToString
                        objAuditDetail.OldValue = ""
                        AuditDetailManager.Insert(objAuditDetail, Nothing, Nothing)

                    Next
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Receiving end of the delete gateway call. It writes a Delete header, then one detail per
    ''' column of each snapshot row, with the stored value as OldValue and an empty NewValue.
    ''' </summary>
    Public Sub CreateAuditRecordsForDelete2(DataTableOfRecords As DataTable, KeyName As String, KeyValue As Integer, TableName As String, UserNum As Integer, Notes As String, IsInTransaction As Boolean, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        If IsAuditEnabledForTable(TableName) Then
            ' Skip
        Else
            Exit Sub
        End If 'IsAuditEnabledForTable(TableName)

        Try

            Dim objAudit As New WC_DataStructure.WC_Audit
            Dim objAuditDetail As WC_DataStructure.WC_AuditDetail
            Dim AuditDetailManager As WC_AuditDetailManager

            objAudit.AuditAction = "Delete"
            objAudit.AuditDate = Date.Now.ToString
            objAudit.KeyName = KeyName
            objAudit.KeyValue = KeyValue
            objAudit.Notes = Notes
            objAudit.TableName = TableName
            objAudit.UserNum = UserNum

            ' Header first, so objAudit.AuditID is set before the loop copies it into each detail.
            Insert(objAudit)

            AuditDetailManager = New WC_AuditDetailManager
            AuditDetailManager.ConnectionString = Me.ConnectionString

            For Each dr As DataRow In DataTableOfRecords.Rows
                objAuditDetail = New WC_DataStructure.WC_AuditDetail
                For i As Integer = 0 To DataTableOfRecords.Columns.Count - 1
                    objAuditDetail.AuditID = objAudit.AuditID
                    objAuditDetail.FieldName = DataTableOfRecords.Columns(i).ColumnName
                    objAuditDetail.NewValue = ""
                    objAuditDetail.OldValue = dr(i).ToString
                    AuditDetailManager.Insert(objAuditDetail)
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Receiving end of the update gateway call. It does nothing unless the table is audited and
    ''' the list is non-empty, so an empty change list never produces a header without details.
    ''' </summary>
    Public Function CreateAuditRecordsForUpdate2(Audit As WC_DataStructure.WC_Audit, AuditDetails As List(Of WC_DataStructure.WC_AuditDetail))
        'INSERT AUDIT RECORDS FOR A COLLECTION OF CHANGED COLUMNS

        If IsAuditEnabledForTable(Audit.TableName) AndAlso AuditDetails.Count > 0 Then

            Insert(Audit)
            Dim AuditDetailManager As New WC_AuditDetailManager
            ' A new manager may start with an empty connection string; in that case it borrows
            ' this instance's so the details go to the same database as the header.
            If AuditDetailManager.ConnectionString = "" Then AuditDetailManager.ConnectionString = Me.ConnectionString

            For Each AuditDetail In AuditDetails
                ' Replaces the placeholder 0 set when the detail was built with the ID the header
                ' insert has just produced.
                AuditDetail.AuditID = Audit.AuditID
                AuditDetailManager.Insert(AuditDetail)

            Next

        End If 'IsAuditEnabledForTable(Audit.TableName) AndAlso AuditDetails.Count > 0

    End Function


#Region "Properties"

    ''' <summary>
    ''' Replacing the table also changes what AuditView returns, because the view is read from the
    ''' field each time.
    ''' </summary>
    Public Property AuditTable() As DataTable
        Get
            Return mobj_Audit
        End Get
        Set(value As DataTable)
            mobj_Audit = value
        End Set
    End Property

    Public ReadOnly Property AuditView() As DataView
        Get
            ' Gives the DefaultView of whichever table the field holds at the time of the call, so
            ' sorts or filters set on a previous table's view do not carry over.
            Return mobj_Audit.DefaultView
        End Get
    End Property

    Public Property AuditCollection() As ObjectModel.ObservableCollection(Of WC_DataStructure.WC_Audit)
        Get
            Return mcol_AuditCollection
        End Get
        Set(value As ObjectModel.ObservableCollection(Of WC_DataStructure.WC_Audit))
            mcol_AuditCollection = value
        End Set
    End Property

#End Region

#Region "Queries"

    ''' <summary>
    ''' Loads the audits whose IDs are in the list. An empty list returns an empty result without
    ''' touching the database. Each object's current values are stored as its original values, so
    ''' change tracking starts from the loaded state.
    ''' </summary>
    Public Function GetAuditList(AuditIDs As List(Of Integer)) As List(Of WC_DataStructure.WC_Audit)

        Dim Collection As New List(Of WC_DataStructure.WC_Audit)
        Dim db As WC_Data = InitializeDataAccessLayer()

        Try

            If AuditIDs.Count > 0 Then

                ' The integer IDs are joined with commas into the IN list; for example, 3, 7 and 9
                ' give AuditID in (3,7,9).
                Dim sSQL = "Select * From Audit Where AuditID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AuditIDs) & ")"
                db.OpenDataReader(sSQL)
                Do While db.DataReader.Read
                    Dim obj As New WC_DataStructure.WC_Audit
                    MapDataReaderToObject(db.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Collection.Add(obj)
                Loop
                db.CloseDataReader()

            End If

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return Collection

    End Function

    ''' <summary>
    ''' Loads every Audit row, unfiltered, into the given table; rows already in the table are not
    ''' cleared first.
    ''' </summary>
    Public Sub FillAudit(Table As DataTable)

        Dim db As WC_Data = New WC_Data("")
        Dim sSQL As String = Nothing
        Dim dbAdapter As SqlClient.SqlDataAdapter

        Try

            sSQL = "Select * From Audit"

            dbAdapter = db.GetDataAdapter(sSQL)
            dbAdapter.Fill(Table)

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same unfiltered query as FillAudit, handed to WC_Data.FillDataTableAsync together with the
    ''' target table.
    ''' </summary>
    Public Sub FillAudit_Async(Table As DataTable)

        Dim db As WC_Data = New WC_Data("")
        Dim sSQL As String = Nothing

        Try

            sSQL = "Select * From Audit"

            db.FillDataTableAsync(Table, sSQL, True)

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies each column only when the reader has it, so a narrower SELECT leaves the missing
    ''' properties at their defaults rather than failing.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_DataStructure.WC_Audit)

        If WC_Data.DataReaderHasColumn("AuditID", DataReader) = True Then obj.AuditID = CInt(WC_Data.GetDataReaderItemValue("AuditID", DataReader))
        If WC_Data.DataReaderHasColumn("TableName", DataReader) = True Then obj.TableName = CStr(WC_Data.GetDataReaderItemValue("TableName", DataReader))
        If WC_Data.DataReaderHasColumn("KeyValue", DataReader) = True Then obj.KeyValue = CInt(WC_Data.GetDataReaderItemValue("KeyValue", DataReader))
        If WC_Data.DataReaderHasColumn("KeyName", DataReader) = True Then obj.KeyName = CStr(WC_Data.GetDataReaderItemValue("KeyName", DataReader))
        If WC_Data.DataReaderHasColumn("AuditAction", DataReader) = True Then obj.AuditAction = CStr(WC_Data.GetDataReaderItemValue("AuditAction", DataReader))
        If WC_Data.DataReaderHasColumn("AuditDate", DataReader) = True Then obj.AuditDate = CDate(WC_Data.GetDataReaderItemValue("AuditDate", DataReader))
        If WC_Data.DataReaderHasColumn("UserNum", DataReader) = True Then obj.UserNum = CInt(WC_Data.GetDataReaderItemValue("UserNum", DataReader))
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = CStr(WC_Data.GetDataReaderItemValue("Notes", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileHTID", DataReader) = True Then obj.ProfileHTID = CInt(WC_Data.GetDataReaderItemValue("ProfileHTID", DataReader))

    End Sub

    ''' <summary>
    ''' Appends every Audit row to the given collection without clearing it; unlike GetAuditList, no
    ''' original values are recorded.
    ''' </summary>
    Public Sub FillAuditCollection(Collection As ObjectModel.ObservableCollection(Of WC_DataStructure.WC_Audit))

        Dim db As WC_Data = New WC_Data("")
        Dim sSQL As String = Nothing

        Try

            sSQL = "Select * From Audit"
            db.OpenDataReader(sSQL)

            While db.DataReader.Read
                Dim obj As New WC_DataStructure.WC_Audit
                MapDataReaderToObject(db.DataReader, obj)
                Collection.Add(obj)
            End While

            db.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' An empty table is filled from the database first, which also creates its columns so NewRow
    ''' has a schema; a table that already has columns but no rows is filled as well.
    ''' </summary>
    Public Sub AddNewAudit(Table As DataTable)
        If Table.Rows.Count = 0 Then FillAudit(Table)

        Dim dr As DataRow = Table.NewRow
        SetDefaultRowValues(dr)
        Table.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' Placeholder values for every Audit column. The AuditID of 0 is replaced when Save(Table)
    ''' inserts the row and writes back the new ID.
    ''' </summary>
    Public Sub SetDefaultRowValues(Row As DataRow)

        Row("AuditID") = 0
        Row("TableName") = ""
        Row("KeyValue") = 0
        Row("KeyName") = ""
        Row("AuditAction") = ""
        Row("AuditDate") = #1/1/1900#
        Row("UserNum") = 0
        Row("Notes") = ""
        Row("ProfileHTID") = 0

    End Sub

    ''' <summary>
    ''' Maps the three action values to the strings stored in AuditAction; any other value throws.
    ''' </summary>
    Public Shared Function ConvertAuditActionTypeToString(AuditAction As WC_DataStructure.WC_Audit.AuditActionTypeEnum) As String

        Dim sString As String

        Select Case AuditAction
            Case WC_DataStructure.WC_Audit.AuditActionTypeEnum.Delete
                sString = "Delete"
            Case WC_DataStructure.WC_Audit.AuditActionTypeEnum.Insert
                sString = "Insert"
            Case WC_DataStructure.WC_Audit.AuditActionTypeEnum.Update
                sString = "Update"
            Case Else
                Throw New Exception("AuditActionType not defined")
        End Select

        Return sString

    End Function

    ''' <summary>
    ''' Table names match case-insensitively; invoice and invoicelineitem share one flag, as do
    ''' invoicepayments and paymentheader, and any name not listed returns False. Each call runs a
    ''' fresh Settings query.
    ''' </summary>
    Public Shared Function IsAuditEnabledForTable(ByVal TableName As String) As Boolean

        Dim blnAuditTable As Boolean = False

        Select Case TableName.ToLower
            Case "profile"
                If AuditProfile() = True Then blnAuditTable = True
            Case "billing"
                If AuditBilling() = True Then blnAuditTable = True
            Case "invoice", "invoicelineitem"
                If AuditInvoice() = True Then blnAuditTable = True
            Case "invoicepayments", "paymentheader"
                If AuditPayment() = True Then blnAuditTable = True
            Case "adjustments"
                If AuditAdjustment() = True Then blnAuditTable = True

            Case "salesopportunity"
                If AuditSalesOpportunity() = True Then blnAuditTable = True
            Case "tasks"
                If AuditTask() = True Then blnAuditTable = True
            Case "affpro"
                If AuditAffiliation() = True Then blnAuditTable = True
        End Select

        Return blnAuditTable

    End Function

    ''' <summary>
    ''' Reads the AUDIT_Profile column from Settings as a Boolean on a new WC_Data. The other Audit
    ''' flag readers below follow the same pattern, each with its own column.
    ''' </summary>
    Public Shared Function AuditProfile() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_Profile From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    ''' <summary>
    ''' Same query as AuditProfile, but as an instance method using InitializeDataAccessLayer
    ''' instead of a fresh WC_Data.
    ''' </summary>
    Public Function MustAuditProfile() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = InitializeDataAccessLayer()

        Try
            sSQL = "Select AUDIT_Profile From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    Public Shared Function AuditBilling() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_Billing From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    ''' <summary>
    ''' The only flag reader that accepts a transaction, so it can run on the caller's connection
    ''' inside the work it is auditing.
    ''' </summary>
    Public Shared Function AuditInvoice(Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data

        If TransactionConnection Is Nothing = False Then
            db = New WC_Data(TransactionConnection.ConnectionString)
        Else
            db = New WC_Data("")
        End If

        Try
            sSQL = "Select AUDIT_Invoice From Settings"

            If TransactionConnection Is Nothing = False Then
                blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType, TransactionConnection, TransactionObject))
            Else
                blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))
            End If

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    Public Shared Function AuditPayment() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_Payment From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    Public Shared Function AuditAdjustment() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_Adjustment From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    Public Shared Function AuditSalesOpportunity() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_SalesOpportunity From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    Public Shared Function AuditTask() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_Tasks From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    Public Shared Function AuditAffiliation() As Boolean

        Dim blnAudit As Boolean = False
        Dim sSQL As String = Nothing
        Dim db As WC_Data = New WC_Data("")

        Try
            sSQL = "Select AUDIT_Affiliation From Settings"
            blnAudit = CBool(db.ExecuteScalarCommand(sSQL, WC_Data.ExpectedType.BooleanType))
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return blnAudit

    End Function

    ''' <summary>
    ''' Delegates quoting to SqlCommandBuilder, which brackets the name and doubles any closing
    ''' bracket; for example, a]b becomes [a]]b].
    ''' </summary>
    Private Shared Function QuoteSqlIdentifier(Name As String) As String
        Using builder As New SqlClient.SqlCommandBuilder()
            Return builder.QuoteIdentifier(Name)
        End Using
    End Function

    ''' <summary>
    ''' Produces a single-row table whose Original version holds obj's original property values and
    ''' whose Current version holds its present values. That pair is the input
    ''' CreateAuditRecordsForUpdate_ASYNC expects.
    ''' </summary>
    Private Function DataObjectToDataTable(obj As WC_DataStructure.WC_DataStructureBase) As DataTable

        Dim AuditManager As WC_AuditManager = Nothing
        Dim AuditDetailManager As WC_AuditDetailManager = Nothing

        If AuditManager Is Nothing Then
            AuditManager = New WC_AuditManager
            AuditDetailManager = New WC_AuditDetailManager

            AuditManager.ConnectionString = Me.ConnectionString
            AuditDetailManager.ConnectionString = Me.ConnectionString
        End If

        'FIGURE OUT WHAT PROPERTIES OF THE DATA OBJECT WE WILL NEED TO AUDIT
        Dim objPropertyCollection As List(Of WC_DataStructure.WC_DataStructureProperty) = Nothing

        ' The column set follows the same rule as CreateAuditRecordsForDataObject2: persisted
        ' properties, or all writable ones if there are none.
        objPropertyCollection = obj.GetAllObjectPropertiesThatRequireDatabasePersistence

        'AUDIT ALL WRITABLE DATA FOR INSERTS AND DELETES
        If objPropertyCollection.Count = 0 Then objPropertyCollection = obj.GetAllObjectPropertiesThatAreWritable()

        Dim DataTable As New DataTable
        ' One column per chosen property, named after it and typed by its PropertyType, so the
        ' names must match what the update path reads back.
        DataTable.Columns.AddRange(objPropertyCollection.Select(Function(p) New DataColumn(p.PropertyName, p.PropertyType)).ToArray)

        Dim Row = DataTable.NewRow
        DataTable.Rows.Add(Row)

        For Each objProperty In objPropertyCollection
            ' Original values are written while the row is still Added, so the next AcceptChanges
            ' fixes them as the row's Original version.
            Row(objProperty.PropertyName) = obj.GetObjectPropertyOriginalValue(objProperty.PropertyName)
        Next

        ' Order matters: for example, Amount original 10 then current 12 leaves Original 10,
        ' Current 12, and a Modified row. Setting current values before AcceptChanges would make
        ' both versions equal, and no detail would be recorded.
        DataTable.AcceptChanges()

        For Each objProperty In objPropertyCollection
            Row(objProperty.PropertyName) = obj.GetObjectPropertyValue(objProperty.PropertyName)
        Next

        Return DataTable

    End Function

#End Region

End Class
