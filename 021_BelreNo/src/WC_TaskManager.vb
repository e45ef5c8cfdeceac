' Reads and writes task records in a SQL Server Tasks table, along with the audit, time-entry,
' contact and closing-notification records tied to them. The shared Insert and Update and the
' instance Delete each build one SQL statement from a WC_Task and can join a connection and
' transaction the caller passes in. Save runs these three inside one transaction, choosing by each
' task's ObjectCollectionState, then queues closing notifications, commits, and resets the states.
' Most read methods first collect matching TaskIDs with a small query and then load full tasks
' through GetTaskList, which maps each row with MapDataReaderToObject and records the loaded
' values as originals for Update's change audit. Instance state includes the DataTables filled by
' FillTaskContacts and FillTaskHours, the observable task collection, and the closing-notification
' list with its HTML flag.
Imports WelviNo
Imports System.Data.SqlClient

''' <summary>
''' An instance is needed for Delete, Save, the search, dashboard and fill methods, and the
''' notification list. Insert, Update, GetTask, the Integer overload of GetTaskList and
''' MapDataReaderToObject are Shared and use no instance state.
''' </summary>
Public Class WC_TaskManager
    'TASK Stuff 
    Private mobj_Tasks As New System.Data.DataTable("Tasks")
    ''' <summary>
    ''' Holds contact rows for a set of tasks. On every call, FillTaskContacts recreates this table
    ''' if it is Nothing, clears it and refills it, so it only reflects the most recent call.
    ''' </summary>
    Private mobj_TaskContacts As New System.Data.DataTable("TaskContacts")
    ''' <summary>
    ''' Holds time rows for a set of tasks. FillTaskHours recreates it if it is Nothing, clears it
    ''' and refills it on each call, so earlier results never accumulate.
    ''' </summary>
    Private mobj_TaskHours As New System.Data.DataTable("TaskHours")
    ''' <summary>
    ''' The observable list behind TasksCollection. The setter swaps the instance, so anything bound
    ''' to the old collection keeps seeing the old one.
    ''' </summary>
    Private mcol_TasksCollection As New System.Collections.ObjectModel.ObservableCollection(Of WC_Task)
    Private mobj_TaskDataSet As System.Data.DataSet
    ''' <summary>
    ''' Inserts one task row and stores the new key on obj.TaskId. When Hours is above zero it then
    ''' adds a matching time entry, and when task auditing is on it writes an audit header with one
    ''' detail per persisted property. Passing TransactionConnection and TransactionObject, as Save
    ''' does, hands every write here the caller's connection and transaction. Any DateCreated,
    ''' DateChanged or ChangedBy already on obj is overwritten by the first lines.
    ''' </summary>
    Public Shared Sub Insert(ByVal obj As WC_Task, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        'Set Some Things That Always Have To Be Set
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        ' ChangedBy is taken from the session here without a blank check. Update, by contrast,
        ' keeps the old value when the session user name is blank.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try

            ' The column list and the value list are in the same order, so a new column must be
            ' added at the same position in both. Strings, booleans and dates go through the
            ' WC_Data formatting helpers, and numeric fields are appended with ToString.
            ' DateCreated and DateChanged keep the time of day, while the other dates use
            ' GetDateSQLValue.
            Dim strSQLCommand As String = "Insert Into Tasks(Descr, UserNum, Priority, MustConfirm, Confirmed, ConfirmedDate, ConfirmedBy, TaskType, DateCreated, DateChanged, ChangedBy, DateDue, ReminderFlag, Reminder, Started, DateStarted, StartedBy, Closed, DateClosed, ClosedBy, GlobalTask, ContactID, ProfileID, Notes, ProjectID, Hours, IsPublic, AssignedBy, DateAssigned, HoursProjected, NotifyWhenComplete, Budget, Actual, CreateContactOnClose, PublicNotes, ParentTaskID, PercentComplete, URL, OriginalDateDue, EstimatedStartDate, DaysDueFromParentTaskClosed, Milestone, FirstResponse, InitialRequest, ClosedSurveyResponse, ClosedSurveyResponseDate, SalesID, TaskIsError, PhoneCall, DidNotRespond, FirstTimeResolution, HowTo, Technical, ContactProfileID, Impact, Severity, LevelOfEffort, FYIOnly, Magnitude, Release, NoAction, RelatedTaskID, Custom1, Custom2, Custom3, Custom4, Custom5)VALUES(" & WC_Data.GetStringSQLValue(obj.Descr) & ", " & obj.UserNum.ToString & ", " & WC_Data.GetStringSQLValue(obj.Priority) & ", " & WC_Data.GetBooleanSQLValue(obj.MustConfirm) & ", " & WC_Data.GetBooleanSQLValue(obj.Confirmed) & ", " & WC_Data.GetDateSQLValue(obj.ConfirmedDate) & ", " & obj.ConfirmedBy.ToString & ", " & WC_Data.GetStringSQLValue(obj.TaskType) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & WC_Data.GetDateSQLValue(obj.DateDue) & ", " & WC_Data.GetBooleanSQLValue(obj.ReminderFlag) & ", " & WC_Data.GetDateSQLValue(obj.Reminder) & ", " & WC_Data.GetBooleanSQLValue(obj.Started) & ", " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", " & obj.StartedBy.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", " & WC_Data.GetDateSQLValue(obj.DateClosed) & ", " & obj.ClosedBy.ToString & ", " & obj.GlobalTask.ToString & ", " & obj.ContactID.ToString & ", " & obj.ProfileID.ToString & ", " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & obj.ProjectID.ToString & ", " & obj.Hours.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", " & obj.AssignedBy.ToString & ", " & WC_Data.GetDateSQLValue(obj.DateAssigned) & ", " & obj.HoursProjected.ToString & ", " & WC_Data.GetStringSQLValue(obj.NotifyWhenComplete) & ", " & obj.Budget.ToString & ", " & obj.Actual.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.CreateContactOnClose) & ", " & WC_Data.GetStringSQLValue(obj.PublicNotes) & ", " & obj.ParentTaskID.ToString & ", " & obj.PercentComplete.ToString & ", " & WC_Data.GetStringSQLValue(obj.URL) & ", " & WC_Data.GetDateSQLValue(obj.OriginalDateDue) & ", " & WC_Data.GetDateSQLValue(obj.EstimatedStartDate) & ", " & obj.DaysDueFromParentTaskClosed.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Milestone) & ", " & WC_Data.GetDateSQLValue(obj.FirstResponse) & ", " & WC_Data.GetDateSQLValue(obj.InitialRequest) & ", " & obj.ClosedSurveyResponse.ToString & ", " & WC_Data.GetDateSQLValue(obj.ClosedSurveyResponseDate) & ", " & obj.SalesID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.TaskIsError) & ", " & WC_Data.GetBooleanSQLValue(obj.PhoneCall) & ", " & WC_Data.GetBooleanSQLValue(obj.DidNotRespond) & ", " & WC_Data.GetBooleanSQLValue(obj.FirstTimeResolution) & ", " & WC_Data.GetBooleanSQLValue(obj.HowTo) & ", " & WC_Data.GetBooleanSQLValue(obj.Technical) & ", " & obj.ContactProfileID.ToString & ", " & WC_Data.GetStringSQLValue(obj.Impact) & ", " & WC_Data.GetStringSQLValue(obj.Severity) & ", " & WC_Data.GetStringSQLValue(obj.LevelOfEffort) & ", " & WC_Data.GetBooleanSQLValue(obj.FYIOnly) & ", " & WC_Data.GetStringSQLValue(obj.Magnitude) & ", " & WC_Data.GetStringSQLValue(obj.Release) & ", " & WC_Data.GetBooleanSQLValue(obj.NoAction) & ", " & obj.RelatedTaskID.ToString & ", " & WC_Data.GetStringSQLValue(obj.Custom1) & ", " & WC_Data.GetStringSQLValue(obj.Custom2) & ", " & WC_Data.GetStringSQLValue(obj.Custom3) & ", " & WC_Data.GetStringSQLValue(obj.Custom4) & ", " & WC_Data.GetStringSQLValue(obj.Custom5) & ")"
            Dim obj_Data As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                ' The returned key must be stored before the time-entry and audit steps run,
                ' because both link their rows to this task through obj.TaskId.
                obj.TaskId = obj_Data.ExecuteInsertCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                obj.TaskId = obj_Data.ExecuteInsertCommand(strSQLCommand, Nothing, Nothing)
            End If
            ' Hours entered on a new task also become a time row, which keeps the Hours value read
            ' back by GetTask (a sum of TasksUserTime rows) in line with what was entered. For
            ' example, Hours = 2.5 writes 2.5 into Tasks.Hours plus one 2.5-hour time row, and
            ' GetTask then reports 2.5. Zero or negative Hours adds no time row.
            If obj.Hours > 0 Then
                Dim obj_TaskUserTime As New WelviNo.WC_TasksUserTime()
                Dim obj_TaskUserTimeMgr As New WC_TasksUserTimeManager
                ' A task created already closed has its time row dated on DateClosed; otherwise
                ' the row uses the DateCreated stamped above.
                If obj.Closed Then
                    obj_TaskUserTime.HoursDate = obj.DateClosed
                Else
                    obj_TaskUserTime.HoursDate = obj.DateCreated
                End If
                obj_TaskUserTime.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                obj_TaskUserTime.DateChanged = obj.DateChanged
                obj_TaskUserTime.Descr = obj.Descr
                obj_TaskUserTime.Hours = obj.Hours
                obj_TaskUserTime.TaskID = obj.TaskId
                ' Hours are charged to the assigning user when AssignedBy is set, otherwise to the
                ' assignee. With AssignedBy = 0 and UserNum = 7 the row goes to user 7; with
                ' AssignedBy = 3 it goes to user 3, whatever UserNum is.
                If obj.AssignedBy > 0 Then
                    obj_TaskUserTime.Usernum = obj.AssignedBy
                Else
                    obj_TaskUserTime.Usernum = obj.UserNum
                End If
                ' The time-entry manager receives the same connection and transaction objects as
                ' the task insert. Inside Save, that puts it on Save's transaction.
                obj_TaskUserTimeMgr.Insert(obj_TaskUserTime, TransactionConnection, TransactionObject)
            End If
            'Auditing
            If WC_AuditManager.AuditTask() = True Then
                ' Both managers start as Nothing, so the check below is true on every pass and
                ' creates them each time auditing runs.
                Dim objAuditMgr As WC_AuditManager = Nothing
                Dim objAuditDetailMgr As WC_AuditDetailManager = Nothing
                If objAuditMgr Is Nothing Then
                    objAuditMgr = New WC_AuditManager
                    objAuditDetailMgr = New WC_AuditDetailManager
                End If
                ' The header records the action, the table, the key name, the TaskId just
                ' assigned, and the session user number. ChangedBy, by contrast, stores the user
                ' name.
                Dim objAudit As New WelviNo.WC_Audit
                objAudit.AuditAction = "Insert"
                ' AuditDate is the local time converted to a string in the current culture's
                ' format.
                objAudit.AuditDate = System.DateTime.Now.ToString
                objAudit.KeyName = "TaskID"
                objAudit.KeyValue = obj.TaskId
                objAudit.Notes = ""
                objAudit.TableName = "Tasks"
                objAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objAuditMgr.Insert(objAudit, TransactionConnection, TransactionObject)
                ' A single detail object is reused for every property, with all five fields
                ' overwritten before each Insert, so the detail manager receives the same instance
                ' repeatedly. AuditID is copied from the header only after objAuditMgr.Insert has
                ' run, so the details carry whatever key that call left on objAudit.
                Dim objAuditDetail As New WelviNo.WC_AuditDetail
                For Each objPropertyItem As WelviNo.WC_DataStructureProperty In obj.GetAllObjectPropertiesThatRequireDatabasePersistence
                    objAuditDetail.AuditID = objAudit.AuditID
                    objAuditDetail.FieldName = objPropertyItem.PropertyName
                    ' An insert has only new values. ToString on a property value that is Nothing
                    ' raises a NullReferenceException and ends the method through the Catch.
                    objAuditDetail.NewValue = obj.GetObjectPropertyValue(objPropertyItem.PropertyName).ToString
                    objAuditDetail.OldValue = ""
                    objAuditDetailMgr.Insert(objAuditDetail, TransactionConnection, TransactionObject)
                Next
            End If
            obj_Data.Dispose()
        Catch ex As Exception
            ' Rethrows to the caller. Inside Save, this reaches Save's Catch, which hands the
            ' transaction to the rollback helper.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every column of the task back to the row with the same TaskId, then audits the
    ''' properties reported as changed since load. Time entries are not touched here, so a changed
    ''' Hours value lands only in Tasks.Hours, while GetTask and GetTaskList read Hours as the sum
    ''' of time rows. Like Insert, it joins the caller's transaction when one is given.
    ''' </summary>
    Public Shared Sub Update(ByVal obj As WC_Task, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        'Set Some Things That Always Have To Be Set
        obj.DateChanged = System.DateTime.Now.ToString
        ' When the session user name is missing or blank, ChangedBy keeps the value it had on obj,
        ' so such updates carry the previous editor.
        If Not WC_ApplicationManager.ApplicationInstance.WC_Username Is Nothing AndAlso WC_ApplicationManager.ApplicationInstance.WC_Username.Trim <> "" Then
            obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        End If
        Try

            ' Every column is rewritten, including DateCreated, so obj must hold the full record.
            ' A partly mapped task, such as one from the milestone queries that read only Descr
            ' and TaskId, would overwrite the other columns with its defaults. Only the row whose
            ' TaskId matches obj.TaskId is changed.
            Dim strSQLCommand As String = "Update Tasks Set Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", UserNum = " & obj.UserNum.ToString & ", Priority = " & WC_Data.GetStringSQLValue(obj.Priority) & ", MustConfirm = " & WC_Data.GetBooleanSQLValue(obj.MustConfirm) & ", Confirmed = " & WC_Data.GetBooleanSQLValue(obj.Confirmed) & ", ConfirmedDate = " & WC_Data.GetDateSQLValue(obj.ConfirmedDate) & ", ConfirmedBy = " & obj.ConfirmedBy.ToString & ", TaskType = " & WC_Data.GetStringSQLValue(obj.TaskType) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", DateDue = " & WC_Data.GetDateSQLValue(obj.DateDue) & ", ReminderFlag = " & WC_Data.GetBooleanSQLValue(obj.ReminderFlag) & ", Reminder = " & WC_Data.GetDateSQLValue(obj.Reminder) & ", Started = " & WC_Data.GetBooleanSQLValue(obj.Started) & ", DateStarted = " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", StartedBy = " & obj.StartedBy.ToString & ", Closed = " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", DateClosed = " & WC_Data.GetDateSQLValue(obj.DateClosed) & ", ClosedBy = " & obj.ClosedBy.ToString & ", GlobalTask = " & obj.GlobalTask.ToString & ", ContactID = " & obj.ContactID.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", ProjectID = " & obj.ProjectID.ToString & ", Hours = " & obj.Hours.ToString & ", IsPublic = " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", AssignedBy = " & obj.AssignedBy.ToString & ", DateAssigned = " & WC_Data.GetDateSQLValue(obj.DateAssigned) & ", HoursProjected = " & obj.HoursProjected.ToString & ", NotifyWhenComplete = " & WC_Data.GetStringSQLValue(obj.NotifyWhenComplete) & ", Budget = " & obj.Budget.ToString & ", Actual = " & obj.Actual.ToString & ", CreateContactOnClose = " & WC_Data.GetBooleanSQLValue(obj.CreateContactOnClose) & ", PublicNotes = " & WC_Data.GetStringSQLValue(obj.PublicNotes) & ", ParentTaskID = " & obj.ParentTaskID.ToString & ", PercentComplete = " & obj.PercentComplete.ToString & ", URL = " & WC_Data.GetStringSQLValue(obj.URL) & ", OriginalDateDue = " & WC_Data.GetDateSQLValue(obj.OriginalDateDue) & ", EstimatedStartDate = " & WC_Data.GetDateSQLValue(obj.EstimatedStartDate) & ", DaysDueFromParentTaskClosed = " & obj.DaysDueFromParentTaskClosed.ToString & ", Milestone = " & WC_Data.GetBooleanSQLValue(obj.Milestone) & ", FirstResponse = " & WC_Data.GetDateSQLValue(obj.FirstResponse) & ", InitialRequest = " & WC_Data.GetDateSQLValue(obj.InitialRequest) & ", ClosedSurveyResponse = " & obj.ClosedSurveyResponse.ToString & ", ClosedSurveyResponseDate = " & WC_Data.GetDateSQLValue(obj.ClosedSurveyResponseDate) & ", SalesID = " & obj.SalesID.ToString & ", TaskIsError = " & WC_Data.GetBooleanSQLValue(obj.TaskIsError) & ", PhoneCall = " & WC_Data.GetBooleanSQLValue(obj.PhoneCall) & ", DidNotRespond = " & WC_Data.GetBooleanSQLValue(obj.DidNotRespond) & ", FirstTimeResolution = " & WC_Data.GetBooleanSQLValue(obj.FirstTimeResolution) & ", HowTo = " & WC_Data.GetBooleanSQLValue(obj.HowTo) & ", Technical = " & WC_Data.GetBooleanSQLValue(obj.Technical) & ", ContactProfileID = " & obj.ContactProfileID.ToString & ", Impact = " & WC_Data.GetStringSQLValue(obj.Impact) & ", Severity = " & WC_Data.GetStringSQLValue(obj.Severity) & ", LevelOfEffort = " & WC_Data.GetStringSQLValue(obj.LevelOfEffort) & ", FYIOnly = " & WC_Data.GetBooleanSQLValue(obj.FYIOnly) & ", Magnitude = " & WC_Data.GetStringSQLValue(obj.Magnitude) & ", Release = " & WC_Data.GetStringSQLValue(obj.Release) & ", NoAction = " & WC_Data.GetBooleanSQLValue(obj.NoAction) & ", RelatedTaskID = " & obj.RelatedTaskID.ToString & ", Custom1 = " & WC_Data.GetStringSQLValue(obj.Custom1) & ", Custom2 = " & WC_Data.GetStringSQLValue(obj.Custom2) & ", Custom3 = " & WC_Data.GetStringSQLValue(obj.Custom3) & ", Custom4 = " & WC_Data.GetStringSQLValue(obj.Custom4) & ", Custom5 = " & WC_Data.GetStringSQLValue(obj.Custom5) & " Where TaskId = " & obj.TaskId.ToString

            Dim obj_Data As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                obj_Data.ExecuteUpdateCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                obj_Data.ExecuteUpdateCommand(strSQLCommand, Nothing, Nothing)
            End If
            'Auditing
            If WC_AuditManager.AuditTask() = True Then
                Dim objAuditMgr As WC_AuditManager = Nothing
                Dim objAuditDetailMgr As WC_AuditDetailManager = Nothing
                If objAuditMgr Is Nothing Then
                    objAuditMgr = New WC_AuditManager
                    objAuditDetailMgr = New WC_AuditDetailManager
                End If
                Dim objAudit As New WelviNo.WC_Audit
                objAudit.AuditAction = "Update"
                objAudit.AuditDate = System.DateTime.Now.ToString
                objAudit.KeyName = "TaskID"
                objAudit.KeyValue = obj.TaskId
                objAudit.Notes = ""
                objAudit.TableName = "Tasks"
                objAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objAuditMgr.Insert(objAudit, TransactionConnection, TransactionObject)
                Dim objAuditDetail As New WelviNo.WC_AuditDetail
                ' Only properties returned by the WithChanges list are logged, each with its
                ' current value and the value from GetObjectPropertyOriginalValue. For a task
                ' loaded through GetTask or GetTaskList with Priority 'Low' and saved as 'High',
                ' that detail row holds OldValue 'Low' and NewValue 'High'.
                For Each objPropertyItem As WelviNo.WC_DataStructureProperty In obj.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges()
                    objAuditDetail.AuditID = objAudit.AuditID
                    objAuditDetail.FieldName = objPropertyItem.PropertyName
                    objAuditDetail.NewValue = obj.GetObjectPropertyValue(objPropertyItem.PropertyName).ToString
                    objAuditDetail.OldValue = obj.GetObjectPropertyOriginalValue(objPropertyItem.PropertyName).ToString
                    objAuditDetailMgr.Insert(objAuditDetail, TransactionConnection, TransactionObject)
                Next
            End If
            obj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' An instance method, unlike Insert and Update. It audits first, while obj still holds the
    ''' values being removed, then deletes by TaskId. The audit must stay before the DELETE because
    ''' the details are built from obj, and the header is written whether or not the DELETE then
    ''' matches a row.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Task, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            'Auditing
            If WC_AuditManager.AuditTask() = True Then
                Dim objAuditMgr As WC_AuditManager = Nothing
                Dim objAuditDetailMgr As WC_AuditDetailManager = Nothing
                If objAuditMgr Is Nothing Then
                    objAuditMgr = New WC_AuditManager
                    objAuditDetailMgr = New WC_AuditDetailManager
                End If
                Dim objAudit As New WelviNo.WC_Audit
                objAudit.AuditAction = "Delete"
                objAudit.AuditDate = System.DateTime.Now.ToString
                objAudit.KeyName = "TaskID"
                objAudit.KeyValue = obj.TaskId
                objAudit.Notes = ""
                objAudit.TableName = "Tasks"
                objAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objAuditMgr.Insert(objAudit, TransactionConnection, TransactionObject)
                Dim objAuditDetail As New WelviNo.WC_AuditDetail
                For Each objPropertyItem As WelviNo.WC_DataStructureProperty In obj.GetAllObjectPropertiesThatRequireDatabasePersistence
                    objAuditDetail.AuditID = objAudit.AuditID
                    objAuditDetail.FieldName = objPropertyItem.PropertyName
                    objAuditDetail.NewValue = ""
                    ' OldValue comes from obj as it is held in memory, not re-read from the
                    ' database, so edits made on obj since loading appear as the deleted values.
                    objAuditDetail.OldValue = obj.GetObjectPropertyValue(objPropertyItem.PropertyName).ToString
                    objAuditDetailMgr.Insert(objAuditDetail, TransactionConnection, TransactionObject)
                Next
            End If
            ' Only the Tasks row with this TaskId is deleted by this statement; nothing else in
            ' this method removes related rows.
            Dim strSQLCommand As String = "Delete From Tasks Where TaskId = " & obj.TaskId.ToString
            Dim obj_Data As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                obj_Data.ExecuteDeleteCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                obj_Data.ExecuteDeleteCommand(strSQLCommand, Nothing, Nothing)
            End If
            obj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Persists a batch of tasks in one transaction on a connection opened here. Each task is sent
    ''' to Insert, Update or Delete by its ObjectCollectionState; then closing notifications are
    ''' queued, the transaction is committed, and only then is every task marked Unchanged. Tasks in
    ''' any other state are skipped. On failure the reset is skipped, but TaskIds already assigned
    ''' by inserts before the failure stay on the objects.
    ''' </summary>
    Public Sub Save(ByVal objCollection As System.Collections.Generic.List(Of WC_Task))
        Dim obj_Data As New WC_Data("")
        obj_Data.Connection.Open()
        ' The connection and this transaction are passed to each write below, so they all run
        ' under the ReadUncommitted transaction begun here.
        Dim obj_Transaction As SqlTransaction = obj_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try


            For Each obj As WC_Task In objCollection
                'Error Correct
                If obj.TaskId = 0 Then
                    obj.ObjectCollectionState = WC_Task.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_Task.WC_ObjectCollectionState.Added
                        Insert(obj, obj_Data.Connection, obj_Transaction)
                    Case WC_Task.WC_ObjectCollectionState.Modified
                        Update(obj, obj_Data.Connection, obj_Transaction)
                    Case WC_Task.WC_ObjectCollectionState.Removed
                        Delete(obj, obj_Data.Connection, obj_Transaction)
                End Select
            Next
            ' This must run before the reset loop below, because it selects tasks by their Added
            ' or Modified state; after the reset none would qualify. It also runs before Commit,
            ' so notifications are queued whether or not the commit then succeeds, and its contact
            ' inserts are given no connection or transaction.
            ClosedTaskNotifyRoutine(objCollection)
            obj_Transaction.Commit()
            ' Reached only after Commit returns. Removed tasks left in the caller's list are
            ' marked Unchanged here too.
            For Each obj As WC_Task In objCollection
                obj.ObjectCollectionState = WC_Task.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Whether the exception goes on to the caller after the rollback depends on
            ' RollBackTransaction; Save itself does not rethrow.
            WC_SQLTransaction.RollBackTransaction(obj_Transaction, ex)
        Finally
            ' Runs on success and on failure. The connection was opened at the top of Save, not by
            ' Insert, Update or Delete.
            obj_Data.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Replacing the table also changes what TasksView returns, since the view is read from the
    ''' current table on every get.
    ''' </summary>
    Public Property TasksTable() As System.Data.DataTable
        Get
            Return mobj_Tasks
        End Get
        Set(ByVal Value As System.Data.DataTable)
            mobj_Tasks = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the DefaultView of the current table, so if the table has been set to Nothing this
    ''' getter throws.
    ''' </summary>
    Public ReadOnly Property TasksView() As System.Data.DataView
        Get
            Return mobj_Tasks.DefaultView
        End Get
    End Property

    ''' <summary>
    ''' A table assigned here becomes the one that a later FillTaskContacts call clears and refills.
    ''' </summary>
    Public Property TaskContacts() As System.Data.DataTable
        Get
            Return mobj_TaskContacts
        End Get
        Set(ByVal Value As System.Data.DataTable)
            mobj_TaskContacts = Value
        End Set
    End Property
    Public ReadOnly Property TaskContactsView() As System.Data.DataView
        Get
            Return mobj_TaskContacts.DefaultView
        End Get
    End Property

    ''' <summary>
    ''' A table assigned here becomes the one that a later FillTaskHours call clears and refills.
    ''' </summary>
    Public Property TaskHours() As System.Data.DataTable
        Get
            Return mobj_TaskHours
        End Get
        Set(ByVal Value As System.Data.DataTable)
            mobj_TaskHours = Value
        End Set
    End Property
    Public ReadOnly Property TaskHoursView() As System.Data.DataView
        Get
            Return mobj_TaskHours.DefaultView
        End Get
    End Property
    ''' <summary>
    ''' Quick search that returns fully loaded tasks. An all-digit keyword is treated as a TaskID
    ''' and matched exactly with no date limit, so '1045' gives Where Tasks.TaskID = 1045. Any other
    ''' keyword must match the start of the description or of a non-empty project name, among tasks
    ''' due within the last 180 days or later; 'Inv' finds 'Invoice run' but not 'Review inv'. The
    ''' IDs found are then loaded through GetTaskList.
    ''' </summary>
    Public Function GetTaskKeywordQuickSearchResults(ByVal Keyword As String) As List(Of TeltaTia.WC_Task)
        Dim objResults As New List(Of TeltaTia.WC_Task)
        Dim TaskIDs As New System.Collections.Generic.List(Of Integer)
        Dim obj_Data As New WC_Data("")
        ' This 90-second timeout covers only the ID query. GetTaskList creates its own WC_Data and
        ' does not call SetCommandTimeout.
        obj_Data.SetCommandTimeout(90)
        Try
            Dim strWhere As String = ""
            ' Stays empty throughout this method, so appending it adds no assignee condition.
            Dim strAssignedToUsers As String = ""
            Dim strDescriptionAndProjectSearch As String = ""
            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                strWhere = " Where Tasks.TaskID = " & Keyword
            Else
                ' Single quotes in the keyword are doubled so the text stays inside the SQL string
                ' literal, and the trailing % makes this a prefix match. The ProjectName <> ''
                ' test stops blank project names from matching every keyword.
                strDescriptionAndProjectSearch = " And ((Tasks.Descr Like '" & Keyword.Replace("'", "''") & "%') OR (Project.ProjectName <> '' AND Project.ProjectName Like '" & Keyword.Replace("'", "''") & "%'))"
                ' The cutoff is today minus 180 days, written with ToShortDateString, so the
                ' literal follows the current culture's short date format. Tasks with a NULL
                ' DateDue fail the >= test and cannot be found by text.
                strWhere = " Where Tasks.DateDue >= '" & System.DateTime.Today.AddDays(-180).ToShortDateString & "' " & strDescriptionAndProjectSearch & strAssignedToUsers
            End If

            ' The left outer join keeps tasks that have no project, so they can still be found by
            ' description.
            Dim strSQLCommand As String = "Select TaskID From Tasks Left Outer Join Project On Tasks.ProjectID = Project.ProjectID " & strWhere
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                TaskIDs.Add(obj_Data.DataReader.GetInt32(0))
            End While
            obj_Data.CloseDataReader()
            'Fill The Result Collection
            objResults = GetTaskList(TaskIDs)
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' FillTasksCollection takes its target as a parameter, so this collection is filled only when
    ''' a caller passes it there.
    ''' </summary>
    Public Property TasksCollection() As System.Collections.ObjectModel.ObservableCollection(Of WC_Task)
        Get
            Return mcol_TasksCollection
        End Get
        Set(ByVal Value As System.Collections.ObjectModel.ObservableCollection(Of WC_Task))
            mcol_TasksCollection = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads one task together with display fields: the profile report name, the project name, and
    ''' the name, full name, email and department details of both the assigned-to and the assigning
    ''' user. These come through outer joins and subqueries, so missing links give empty strings.
    ''' NULL columns come back as 0, '' or 1/1/1900, which keeps the typed casts in
    ''' MapDataReaderToObject away from NULLs. Hours is the sum of the task's TasksUserTime rows, so
    ''' time rows of 1.5 and 2 read back as 3.5, whatever Tasks.Hours holds.
    ''' </summary>
    Public Shared Function GetTask(ByVal TaskID As Integer) As TeltaTia.WC_Task
        Dim obj As New WC_Task
        Dim obj_Data As New WC_Data("")
        Try
            ' DateClosed falls back to ''. When SQL Server converts an empty string to a date, it
            ' gives 1900-01-01, the same as the other date fallbacks.
            Dim strSQLCommand As String = "Select " & _
                " ISNULL(Tasks.TaskId, 0) AS TaskId, " & _
                " ISNULL(Tasks.Descr, '') AS Descr, " & _
                " ISNULL(Tasks.UserNum, 0) AS UserNum, " & _
                " ISNULL(Tasks.Priority, '') AS Priority, " & _
                " ISNULL(Tasks.MustConfirm, 0) AS MustConfirm, " & _
                " ISNULL(Tasks.Confirmed, 0) AS Confirmed, " & _
                " ISNULL(Tasks.ConfirmedDate, '1/1/1900') AS ConfirmedDate, " & _
                " ISNULL(Tasks.ConfirmedBy, 0) AS ConfirmedBy, " & _
                " ISNULL(Tasks.TaskType, '') AS TaskType, " & _
                " ISNULL(Tasks.DateCreated, '1/1/1900') AS DateCreated, " & _
                " ISNULL(Tasks.DateChanged, '1/1/1900') AS DateChanged, " & _
                " ISNULL(Tasks.ChangedBy, '') AS ChangedBy, " & _
                " ISNULL(Tasks.DateDue, '1/1/1900') AS DateDue, " & _
                " ISNULL(Tasks.ReminderFlag, 0) AS ReminderFlag, " & _
                " ISNULL(Tasks.Reminder, '1/1/1900') AS Reminder, " & _
                " ISNULL(Tasks.Started, 0) AS Started, " & _
                " ISNULL(Tasks.DateStarted, '1/1/1900') AS DateStarted, " & _
                " ISNULL(Tasks.StartedBy, 0) AS StartedBy, " & _
                " ISNULL(Tasks.Closed, 0) AS Closed, " & _
                " ISNULL(Tasks.DateClosed, '') AS DateClosed, " & _
                " ISNULL(Tasks.ClosedBy, 0) AS ClosedBy, " & _
                " ISNULL(Tasks.GlobalTask, 0) AS GlobalTask, " & _
                " ISNULL(Tasks.ContactID, 0) AS ContactID, " & _
                " ISNULL(Tasks.ProfileID, 0) AS ProfileID, " & _
                " ISNULL(Tasks.Notes, '') AS Notes, " & _
                " ISNULL(Tasks.ProjectID, 0) AS ProjectID, " & _
                " ISNULL((Select Sum(Hours) From TasksUserTime Where Tasks.TaskID = TasksUserTime.TaskID), 0) AS Hours, " & _
                " ISNULL(Tasks.IsPublic, 0) AS IsPublic, " & _
                " ISNULL(Tasks.AssignedBy, 0) AS AssignedBy, " & _
                " ISNULL(Tasks.DateAssigned, '1/1/1900') AS DateAssigned, " & _
                " ISNULL(Tasks.HoursProjected, 0) AS HoursProjected, " & _
                " ISNULL(Tasks.NotifyWhenComplete, '') AS NotifyWhenComplete, " & _
                " ISNULL(Tasks.Budget, 0) AS Budget, " & _
                " ISNULL(Tasks.Actual, 0) AS Actual, " & _
                " ISNULL(Tasks.CreateContactOnClose, 0) AS CreateContactOnClose, " & _
                " ISNULL(Tasks.PublicNotes, '') AS PublicNotes, " & _
                " ISNULL(Tasks.ParentTaskID, 0) AS ParentTaskID, " & _
                " ISNULL(Tasks.PercentComplete, 0) AS PercentComplete, " & _
                " ISNULL(Tasks.URL, '') AS URL, " & _
                " ISNULL(Tasks.OriginalDateDue, '1/1/1900') AS OriginalDateDue, " & _
                " ISNULL(Tasks.EstimatedStartDate, '1/1/1900') AS EstimatedStartDate, " & _
                " ISNULL(Tasks.DaysDueFromParentTaskClosed, 0) AS DaysDueFromParentTaskClosed, " & _
                " ISNULL(Tasks.Milestone, 0) AS Milestone, " & _
                " ISNULL(Tasks.FirstResponse, '1/1/1900') AS FirstResponse, " & _
                " ISNULL(Tasks.InitialRequest, '1/1/1900') AS InitialRequest, " & _
                " ISNULL(Tasks.ClosedSurveyResponse, 0) AS ClosedSurveyResponse, " & _
                " ISNULL(Tasks.ClosedSurveyResponseDate, '1/1/1900') AS ClosedSurveyResponseDate, " & _
                " ISNULL(Tasks.SalesID, '') AS SalesID, " & _
                " ISNULL(Tasks.TaskIsError, 0) AS TaskIsError, " & _
                " ISNULL(Tasks.PhoneCall, 0) AS PhoneCall, " & _
                " ISNULL(Tasks.DidNotRespond, 0) AS DidNotRespond, " & _
                " ISNULL(Tasks.FirstTimeResolution, 0) AS FirstTimeResolution, " & _
                " ISNULL(Tasks.HowTo, 0) AS HowTo, " & _
                " ISNULL(Tasks.Technical, 0) AS Technical, " & _
                " ISNULL(Tasks.ContactProfileID, '') AS ContactProfileID, " & _
                " ISNULL(Tasks.Impact, '') AS Impact, " & _
                " ISNULL(Tasks.Severity, '') AS Severity, " & _
                " ISNULL(Tasks.LevelOfEffort, '') AS LevelOfEffort, " & _
                " ISNULL(Tasks.FYIOnly, 0) AS FYIOnly, " & _
                " ISNULL(Tasks.Magnitude, '') AS Magnitude, " & _
                " ISNULL(Tasks.Release, '') AS Release, " & _
                " ISNULL(Tasks.NoAction, 0) AS NoAction, " & _
                " ISNULL(Tasks.RelatedTaskID, 0) AS RelatedTaskID, " & _
                " ISNULL(Tasks.Custom1, '') AS Custom1, " & _
                " ISNULL(Tasks.Custom2, '') AS Custom2, " & _
                " ISNULL(Tasks.Custom3, '') AS Custom3, " & _
                " ISNULL(Tasks.Custom4, '') AS Custom4, " & _
                " ISNULL(Tasks.Custom5, '') AS Custom5, " & _
                "ISNULL(Profile.ReportName, '') as ProfileName, " & _
                "ISNULL((Select ProjectName From Project Where Project.ProjectID = Tasks.ProjectID), '') AS ProjectName, " & _
                "ISNULL(AssignedToUser.UserName, '') as AssignedToName, " & _
                "ISNULL(AssignedToUser.FullName, '') as AssignedToFullName, " & _
                "ISNULL(AssignedToUser.Email, '') as AssignedToEmail, " & _
                "ISNULL(AssignedToUser.DepartmentID, '') as AssignedToDepartmentID, " & _
                "ISNULL(AssignedToUser.SubDepartmentID, '') as AssignedToSubDepartmentID, " & _
                "ISNULL((Select DepartmentCode From Department Where Department.DepartmentID = AssignedToUser.DepartmentID), '') as AssignedToDepartment, " & _
                " ISNULL((Select SubDepartment From SubDepartment Where SubDepartment.SubDepartmentID = AssignedToUser.SubDepartmentID), '') as AssignedToSubDepartment , " & _
                "ISNULL(AssignedByUser.UserName, '') as AssignedByName, " & _
                "ISNULL(AssignedByUser.FullName, '') as AssignedByFullName, " & _
                "ISNULL(AssignedByUser.Email, '') as AssignedByEmail, " & _
                "ISNULL(AssignedByUser.DepartmentID, '') as AssignedByDepartmentID, " & _
                "ISNULL(AssignedByUser.SubDepartmentID, '') as AssignedBySubDepartmentID, " & _
                "ISNULL((Select DepartmentCode From Department Where Department.DepartmentID = AssignedByUser.DepartmentID), '') as AssignedByDepartment, " & _
                " ISNULL((Select SubDepartment From SubDepartment Where SubDepartment.SubDepartmentID = AssignedByUser.SubDepartmentID), '') as AssignedBySubDepartment " & _
                "From Tasks " & _
                "Left Outer Join Profile On Tasks.ProfileID = Profile.ProfileID " & _
                "Left Outer Join Users AssignedToUser on Tasks.UserNum = AssignedToUser.UserNum " & _
                "Left Outer Join Users AssignedByUser on Tasks.AssignedBy = AssignedByUser.UserNum " & _
                "Where TaskID=" & TaskID & ""
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                ' The values just mapped are recorded as the task's originals. Update later reads
                ' these through GetObjectPropertyOriginalValue when it writes OldValue for changed
                ' properties.
                MapDataReaderToObject(obj_Data.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return obj 'Return The Value Even If The User Is Nothing So That We Do Not Produce Null Object Reference
    End Function
    ''' <summary>
    ''' Shared loader used by the search and dashboard methods. It runs one query with the same
    ''' columns and joins as GetTask for every listed ID and maps each row to a new WC_Task with its
    ''' originals recorded. IDs with no row are simply absent, a repeated ID yields one task because
    ''' IN matches each row once, and result order is the server's because the SELECT has no ORDER
    ''' BY.
    ''' </summary>
    Public Shared Function GetTaskList(ByVal TaskIDs As System.Collections.Generic.List(Of Integer)) As System.Collections.Generic.List(Of WC_Task)
        Dim obj_Results As New System.Collections.Generic.List(Of WC_Task)
        Dim obj_Data As New WC_Data("")
        Try
            ' With an empty list no query runs and an empty list is returned, so the SQL never
            ' gets an empty IN ().
            If TaskIDs.Count > 0 Then
                Dim strSQLCommand As String = "Select " & _
                    " ISNULL(Tasks.TaskId, 0) AS TaskId, " & _
                    " ISNULL(Tasks.Descr, '') AS Descr, " & _
                    " ISNULL(Tasks.UserNum, 0) AS UserNum, " & _
                    " ISNULL(Tasks.Priority, '') AS Priority, " & _
                    " ISNULL(Tasks.MustConfirm, 0) AS MustConfirm, " & _
                    " ISNULL(Tasks.Confirmed, 0) AS Confirmed, " & _
                    " ISNULL(Tasks.ConfirmedDate, '1/1/1900') AS ConfirmedDate, " & _
                    " ISNULL(Tasks.ConfirmedBy, 0) AS ConfirmedBy, " & _
                    " ISNULL(Tasks.TaskType, '') AS TaskType, " & _
                    " ISNULL(Tasks.DateCreated, '1/1/1900') AS DateCreated, " & _
                    " ISNULL(Tasks.DateChanged, '1/1/1900') AS DateChanged, " & _
                    " ISNULL(Tasks.ChangedBy, '') AS ChangedBy, " & _
                    " ISNULL(Tasks.DateDue, '1/1/1900') AS DateDue, " & _
                    " ISNULL(Tasks.ReminderFlag, 0) AS ReminderFlag, " & _
                    " ISNULL(Tasks.Reminder, '1/1/1900') AS Reminder, " & _
                    " ISNULL(Tasks.Started, 0) AS Started, " & _
                    " ISNULL(Tasks.DateStarted, '1/1/1900') AS DateStarted, " & _
                    " ISNULL(Tasks.StartedBy, 0) AS StartedBy, " & _
                    " ISNULL(Tasks.Closed, 0) AS Closed, " & _
                    " ISNULL(Tasks.DateClosed, '') AS DateClosed, " & _
                    " ISNULL(Tasks.ClosedBy, 0) AS ClosedBy, " & _
                    " ISNULL(Tasks.GlobalTask, 0) AS GlobalTask, " & _
                    " ISNULL(Tasks.ContactID, 0) AS ContactID, " & _
                    " ISNULL(Tasks.ProfileID, 0) AS ProfileID, " & _
                    " ISNULL(Tasks.Notes, '') AS Notes, " & _
                    " ISNULL(Tasks.ProjectID, 0) AS ProjectID, " & _
                    " ISNULL((Select Sum(Hours) From TasksUserTime Where Tasks.TaskID = TasksUserTime.TaskID), 0) AS Hours, " & _
                    " ISNULL(Tasks.IsPublic, 0) AS IsPublic, " & _
                    " ISNULL(Tasks.AssignedBy, 0) AS AssignedBy, " & _
                    " ISNULL(Tasks.DateAssigned, '1/1/1900') AS DateAssigned, " & _
                    " ISNULL(Tasks.HoursProjected, 0) AS HoursProjected, " & _
                    " ISNULL(Tasks.NotifyWhenComplete, '') AS NotifyWhenComplete, " & _
                    " ISNULL(Tasks.Budget, 0) AS Budget, " & _
                    " ISNULL(Tasks.Actual, 0) AS Actual, " & _
                    " ISNULL(Tasks.CreateContactOnClose, 0) AS CreateContactOnClose, " & _
                    " ISNULL(Tasks.PublicNotes, '') AS PublicNotes, " & _
                    " ISNULL(Tasks.ParentTaskID, 0) AS ParentTaskID, " & _
                    " ISNULL(Tasks.PercentComplete, 0) AS PercentComplete, " & _
                    " ISNULL(Tasks.URL, '') AS URL, " & _
                    " ISNULL(Tasks.OriginalDateDue, '1/1/1900') AS OriginalDateDue, " & _
                    " ISNULL(Tasks.EstimatedStartDate, '1/1/1900') AS EstimatedStartDate, " & _
                    " ISNULL(Tasks.DaysDueFromParentTaskClosed, 0) AS DaysDueFromParentTaskClosed, " & _
                    " ISNULL(Tasks.Milestone, 0) AS Milestone, " & _
                    " ISNULL(Tasks.FirstResponse, '1/1/1900') AS FirstResponse, " & _
                    " ISNULL(Tasks.InitialRequest, '1/1/1900') AS InitialRequest, " & _
                    " ISNULL(Tasks.ClosedSurveyResponse, 0) AS ClosedSurveyResponse, " & _
                    " ISNULL(Tasks.ClosedSurveyResponseDate, '1/1/1900') AS ClosedSurveyResponseDate, " & _
                    " ISNULL(Tasks.SalesID, '') AS SalesID, " & _
                    " ISNULL(Tasks.TaskIsError, 0) AS TaskIsError, " & _
                    " ISNULL(Tasks.PhoneCall, 0) AS PhoneCall, " & _
                    " ISNULL(Tasks.DidNotRespond, 0) AS DidNotRespond, " & _
                    " ISNULL(Tasks.FirstTimeResolution, 0) AS FirstTimeResolution, " & _
                    " ISNULL(Tasks.HowTo, 0) AS HowTo, " & _
                    " ISNULL(Tasks.Technical, 0) AS Technical, " & _
                    " ISNULL(Tasks.ContactProfileID, '') AS ContactProfileID, " & _
                    " ISNULL(Tasks.Impact, '') AS Impact, " & _
                    " ISNULL(Tasks.Severity, '') AS Severity, " & _
                    " ISNULL(Tasks.LevelOfEffort, '') AS LevelOfEffort, " & _
                    " ISNULL(Tasks.FYIOnly, 0) AS FYIOnly, " & _
                    " ISNULL(Tasks.Magnitude, '') AS Magnitude, " & _
                    " ISNULL(Tasks.Release, '') AS Release, " & _
                    " ISNULL(Tasks.NoAction, 0) AS NoAction, " & _
                    " ISNULL(Tasks.RelatedTaskID, 0) AS RelatedTaskID, " & _
                    " ISNULL(Tasks.Custom1, '') AS Custom1, " & _
                    " ISNULL(Tasks.Custom2, '') AS Custom2, " & _
                    " ISNULL(Tasks.Custom3, '') AS Custom3, " & _
                    " ISNULL(Tasks.Custom4, '') AS Custom4, " & _
                    " ISNULL(Tasks.Custom5, '') AS Custom5, " & _
                    "ISNULL(Profile.ReportName, '') as ProfileName, " & _
                    "ISNULL((Select ProjectName From Project Where Project.ProjectID = Tasks.ProjectID), '') AS ProjectName, " & _
                    "ISNULL(AssignedToUser.UserName, '') as AssignedToName, " & _
                    "ISNULL(AssignedToUser.FullName, '') as AssignedToFullName, " & _
                    "ISNULL(AssignedToUser.Email, '') as AssignedToEmail, " & _
                    "ISNULL(AssignedToUser.DepartmentID, '') as AssignedToDepartmentID, " & _
                    "ISNULL(AssignedToUser.SubDepartmentID, '') as AssignedToSubDepartmentID, " & _
                    "ISNULL((Select DepartmentCode From Department Where Department.DepartmentID = AssignedToUser.DepartmentID), '') as AssignedToDepartment, " & _
                    " ISNULL((Select SubDepartment From SubDepartment Where SubDepartment.SubDepartmentID = AssignedToUser.SubDepartmentID), '') as AssignedToSubDepartment , " & _
                    "ISNULL(AssignedByUser.UserName, '') as AssignedByName, " & _
                    "ISNULL(AssignedByUser.FullName, '') as AssignedByFullName, " & _
                    "ISNULL(AssignedByUser.Email, '') as AssignedByEmail, " & _
                    "ISNULL(AssignedByUser.DepartmentID, '') as AssignedByDepartmentID, " & _
                    "ISNULL(AssignedByUser.SubDepartmentID, '') as AssignedBySubDepartmentID, " & _
                    "ISNULL((Select DepartmentCode From Department Where Department.DepartmentID = AssignedByUser.DepartmentID), '') as AssignedByDepartment, " & _
                    " ISNULL((Select SubDepartment From SubDepartment Where SubDepartment.SubDepartmentID = AssignedByUser.SubDepartmentID), '') as AssignedBySubDepartment " & _
                    "From Tasks " & _
                    "Left Outer Join Profile On Tasks.ProfileID = Profile.ProfileID " & _
                    "Left Outer Join Users AssignedToUser on Tasks.UserNum = AssignedToUser.UserNum " & _
                    "Left Outer Join Users AssignedByUser on Tasks.AssignedBy = AssignedByUser.UserNum " & _
                    "Where TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & ")"
                obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
                While obj_Data.DataReader.Read
                    Dim obj As New WC_Task
                    MapDataReaderToObject(obj_Data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    obj_Results.Add(obj)
                End While
                obj_Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return obj_Results
    End Function
    ''' <summary>
    ''' Overload for callers that carry up to five sort values per ID. It loads the tasks through
    ''' the Integer overload, then copies SortValue1 to SortValue5 onto each task whose TaskId
    ''' equals an entry's ID. The nested loop's work grows with results times entries, and if an ID
    ''' appears twice the later entry's values win because the inner loop does not stop at the first
    ''' match.
    ''' </summary>
    Public Function GetTaskList(ByVal TaskIDs As System.Collections.Generic.List(Of WC_IDSortCollection)) As System.Collections.Generic.List(Of WC_Task)
        Dim colResults As New List(Of WC_Task)
        Try
            Dim colIDs As New Generic.List(Of Integer)
            For Each colObject As WC_IDSortCollection In TaskIDs
                colIDs.Add(colObject.ID)
            Next
            colResults = GetTaskList(colIDs)
            'Reassign Sort Values
            For Each colResult As WC_Task In colResults
                For Each colObject As WC_IDSortCollection In TaskIDs
                    If colResult.TaskId = colObject.ID Then
                        colResult.ObjectSortValue1 = colObject.SortValue1
                        colResult.ObjectSortValue2 = colObject.SortValue2
                        colResult.ObjectSortValue3 = colObject.SortValue3
                        colResult.ObjectSortValue4 = colObject.SortValue4
                        colResult.ObjectSortValue5 = colObject.SortValue5
                    End If
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return colResults
    End Function
    ''' <summary>
    ''' Lists open, actionable tasks for one user's dashboard; NoAction tasks are always left out. A
    ''' task qualifies through any of three open-task branches: assigned to the user with a reminder
    ''' before tomorrow; global with a reminder before tomorrow, whoever it is assigned to; or
    ''' assigned to the user and awaiting confirmation (MustConfirm set, Confirmed not). Because
    ''' tomorrow's date is the bound, a reminder at any time today or earlier counts. Unlike the web
    ''' client version, ReminderFlag is not tested here.
    ''' </summary>
    Public Function GetUserDashboardTasks(ByVal UserNum As Integer) As List(Of WC_Task)
        Dim objResults As New List(Of WC_Task)
        Dim TaskIDs As New System.Collections.Generic.List(Of Integer)
        Dim obj_Data As New WC_Data("")
        Try
            Dim strAssignedToUsers As String = " AND Tasks.UserNum = " & UserNum.ToString
            Dim strSQLCommand As String = "Select TaskID From Tasks Where Tasks.NoAction = 0 AND ((Tasks.Closed = 0 " & strAssignedToUsers & " And Tasks.Reminder < '" & System.DateTime.Today.AddDays(1).ToShortDateString & "') or (Tasks.Closed = 0 And Tasks.GlobalTask = 1 And Tasks.Reminder < '" & System.DateTime.Today.AddDays(1).ToShortDateString & "') OR (Tasks.Closed = 0 " & strAssignedToUsers & " AND Tasks.MustConfirm = 1 AND Tasks.Confirmed = 0)) "
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                TaskIDs.Add(obj_Data.DataReader.GetInt32(0))
            End While
            obj_Data.CloseDataReader()
            'Fill The Result Collection
            objResults = GetTaskList(TaskIDs)
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Web version of the user dashboard, with an optional row limit. The reminder branches count
    ''' only when ReminderFlag is 1. Tasks without the flag qualify by due date instead: DateDue
    ''' must be before today plus 8 days, so a task due seven days from today is included, one due
    ''' eight days out is not, and overdue tasks are included. Global tasks count in both date
    ''' branches, while confirmation requests count only for the user's own tasks.
    ''' </summary>
    Public Function GetUserDashboardTasksWebClient(ByVal UserNum As Integer, Optional ByVal Max As Integer = 0) As List(Of WC_Task)
        Dim objResults As New List(Of WC_Task)
        Dim TaskIDs As New System.Collections.Generic.List(Of Integer)
        Dim obj_Data As New WC_Data("")
        Try
            Dim strAssignedToUsers As String = " Tasks.UserNum = " & UserNum.ToString
            Dim strTOP As String = ""
            ' With Max at 0 or below, no TOP is added and every match is returned; with Max = 10
            ' the server picks the ten rows with the earliest DateDue. The picked IDs are then
            ' reloaded by GetTaskList, whose query has no ORDER BY, so the returned list is not
            ' guaranteed to keep DateDue order.
            If Max > 0 Then
                strTOP = " TOP " & Max
            End If
            Dim strSQLCommand As String = "Select " & strTOP & " TaskID From Tasks Where Tasks.NoAction = 0 AND ((Tasks.Closed = 0 AND (Tasks.GlobalTask = 1 OR " & strAssignedToUsers & ") And Tasks.ReminderFlag = 1 AND Tasks.Reminder < '" & System.DateTime.Today.AddDays(1).ToShortDateString & "') OR (Tasks.Closed = 0 AND " & strAssignedToUsers & " AND Tasks.MustConfirm = 1 AND Tasks.Confirmed = 0) OR (Tasks.Closed = 0 AND (Tasks.GlobalTask = 1 OR " & strAssignedToUsers & ") AND Tasks.ReminderFlag = 0 AND Tasks.DateDue < '" & System.DateTime.Today.AddDays(8).ToShortDateString & "')) ORDER BY DateDue ASC"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                TaskIDs.Add(obj_Data.DataReader.GetInt32(0))
            End While
            obj_Data.CloseDataReader()
            'Fill The Result Collection
            objResults = GetTaskList(TaskIDs)
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Department version of the user dashboard. It matches tasks assigned to any user whose
    ''' Users.DepartmentID equals DepartmentID. The department filter is also applied at the top
    ''' level, outside the OR, so the global-task branch is limited to department members too: an
    ''' open global task with a due reminder is skipped when its assignee is in another department.
    ''' </summary>
    Public Function GetDepartmentDashboardTasks(ByVal DepartmentID As Integer) As List(Of WC_Task)
        Dim objResults As New List(Of WC_Task)
        Dim TaskIDs As New System.Collections.Generic.List(Of Integer)
        Dim obj_Data As New WC_Data("")
        Try
            Dim strAssignedToUsers As String = " And (Tasks.UserNum in (Select UserNum From Users Where Users.DepartmentID = " & DepartmentID.ToString & "))"
            Dim strSQLCommand As String = "Select TaskID From Tasks Where Tasks.NoAction = 0 " & strAssignedToUsers & " AND ((Tasks.Closed = 0 " & strAssignedToUsers & " And Tasks.Reminder < '" & System.DateTime.Today.AddDays(1).ToShortDateString & "') or (Tasks.Closed = 0 And Tasks.GlobalTask = 1 And Tasks.Reminder < '" & System.DateTime.Today.AddDays(1).ToShortDateString & "') OR (Tasks.Closed = 0 " & strAssignedToUsers & " AND Tasks.MustConfirm = 1 AND Tasks.Confirmed = 0)) "
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                TaskIDs.Add(obj_Data.DataReader.GetInt32(0))
            End While
            obj_Data.CloseDataReader()
            'Fill The Result Collection
            objResults = GetTaskList(TaskIDs)
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Copies each column present in the reader into the matching WC_Task property, converting with
    ''' CType to Integer, String, Boolean, Date or Double. Because every assignment is guarded by a
    ''' column check, any subset of columns works: the milestone queries fill only Descr and TaskId,
    ''' and the joined display names are set only by the GetTask and GetTaskList queries. Properties
    ''' without a column keep their current value. How NULLs are handled depends on
    ''' GetDataReaderItemValue, which matters for the SELECT * callers whose columns are not wrapped
    ''' in ISNULL.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As WC_Task)
        'Fill The Object
        If WC_Data.DataReaderHasColumn("TaskId", DataReader) = True Then
            obj.TaskId = CType(WC_Data.GetDataReaderItemValue("TaskId", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("UserNum", DataReader) = True Then
            obj.UserNum = CType(WC_Data.GetDataReaderItemValue("UserNum", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Priority", DataReader) = True Then
            obj.Priority = CType(WC_Data.GetDataReaderItemValue("Priority", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("MustConfirm", DataReader) = True Then
            obj.MustConfirm = CType(WC_Data.GetDataReaderItemValue("MustConfirm", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("Confirmed", DataReader) = True Then
            obj.Confirmed = CType(WC_Data.GetDataReaderItemValue("Confirmed", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ConfirmedDate", DataReader) = True Then
            obj.ConfirmedDate = CType(WC_Data.GetDataReaderItemValue("ConfirmedDate", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("ConfirmedBy", DataReader) = True Then
            obj.ConfirmedBy = CType(WC_Data.GetDataReaderItemValue("ConfirmedBy", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("TaskType", DataReader) = True Then
            obj.TaskType = CType(WC_Data.GetDataReaderItemValue("TaskType", DataReader), String)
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

        If WC_Data.DataReaderHasColumn("DateDue", DataReader) = True Then
            obj.DateDue = CType(WC_Data.GetDataReaderItemValue("DateDue", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("ReminderFlag", DataReader) = True Then
            obj.ReminderFlag = CType(WC_Data.GetDataReaderItemValue("ReminderFlag", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("Reminder", DataReader) = True Then
            obj.Reminder = CType(WC_Data.GetDataReaderItemValue("Reminder", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("Started", DataReader) = True Then
            obj.Started = CType(WC_Data.GetDataReaderItemValue("Started", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("DateStarted", DataReader) = True Then
            obj.DateStarted = CType(WC_Data.GetDataReaderItemValue("DateStarted", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("StartedBy", DataReader) = True Then
            obj.StartedBy = CType(WC_Data.GetDataReaderItemValue("StartedBy", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then
            obj.Closed = CType(WC_Data.GetDataReaderItemValue("Closed", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("DateClosed", DataReader) = True Then
            ' With GetTask and GetTaskList, a NULL DateClosed arrives here as 1900-01-01 through
            ' the '' fallback.
            obj.DateClosed = CType(WC_Data.GetDataReaderItemValue("DateClosed", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("ClosedBy", DataReader) = True Then
            obj.ClosedBy = CType(WC_Data.GetDataReaderItemValue("ClosedBy", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("GlobalTask", DataReader) = True Then
            obj.GlobalTask = CType(WC_Data.GetDataReaderItemValue("GlobalTask", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ContactID", DataReader) = True Then
            obj.ContactID = CType(WC_Data.GetDataReaderItemValue("ContactID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            obj.Notes = CType(WC_Data.GetDataReaderItemValue("Notes", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then
            obj.ProjectID = CType(WC_Data.GetDataReaderItemValue("ProjectID", DataReader), Integer)
        End If

        ' From GetTask or GetTaskList this is the summed time-row total; from FillTasksCollection
        ' or the SELECT * queries it is the stored Tasks.Hours value.
        If WC_Data.DataReaderHasColumn("Hours", DataReader) = True Then
            obj.Hours = CType(WC_Data.GetDataReaderItemValue("Hours", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("IsPublic", DataReader) = True Then
            obj.IsPublic = CType(WC_Data.GetDataReaderItemValue("IsPublic", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("AssignedBy", DataReader) = True Then
            obj.AssignedBy = CType(WC_Data.GetDataReaderItemValue("AssignedBy", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("DateAssigned", DataReader) = True Then
            obj.DateAssigned = CType(WC_Data.GetDataReaderItemValue("DateAssigned", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("HoursProjected", DataReader) = True Then
            obj.HoursProjected = CType(WC_Data.GetDataReaderItemValue("HoursProjected", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("NotifyWhenComplete", DataReader) = True Then
            obj.NotifyWhenComplete = CType(WC_Data.GetDataReaderItemValue("NotifyWhenComplete", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Budget", DataReader) = True Then
            obj.Budget = CType(WC_Data.GetDataReaderItemValue("Budget", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("Actual", DataReader) = True Then
            obj.Actual = CType(WC_Data.GetDataReaderItemValue("Actual", DataReader), Double)
        End If

        If WC_Data.DataReaderHasColumn("CreateContactOnClose", DataReader) = True Then
            obj.CreateContactOnClose = CType(WC_Data.GetDataReaderItemValue("CreateContactOnClose", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("PublicNotes", DataReader) = True Then
            obj.PublicNotes = CType(WC_Data.GetDataReaderItemValue("PublicNotes", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("ParentTaskID", DataReader) = True Then
            obj.ParentTaskID = CType(WC_Data.GetDataReaderItemValue("ParentTaskID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("PercentComplete", DataReader) = True Then
            obj.PercentComplete = CType(WC_Data.GetDataReaderItemValue("PercentComplete", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then
            obj.URL = CType(WC_Data.GetDataReaderItemValue("URL", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("OriginalDateDue", DataReader) = True Then
            obj.OriginalDateDue = CType(WC_Data.GetDataReaderItemValue("OriginalDateDue", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("EstimatedStartDate", DataReader) = True Then
            obj.EstimatedStartDate = CType(WC_Data.GetDataReaderItemValue("EstimatedStartDate", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("DaysDueFromParentTaskClosed", DataReader) = True Then
            obj.DaysDueFromParentTaskClosed = CType(WC_Data.GetDataReaderItemValue("DaysDueFromParentTaskClosed", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Milestone", DataReader) = True Then
            obj.Milestone = CType(WC_Data.GetDataReaderItemValue("Milestone", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("FirstResponse", DataReader) = True Then
            obj.FirstResponse = CType(WC_Data.GetDataReaderItemValue("FirstResponse", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("InitialRequest", DataReader) = True Then
            obj.InitialRequest = CType(WC_Data.GetDataReaderItemValue("InitialRequest", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("ClosedSurveyResponse", DataReader) = True Then
            obj.ClosedSurveyResponse = CType(WC_Data.GetDataReaderItemValue("ClosedSurveyResponse", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("ClosedSurveyResponseDate", DataReader) = True Then
            obj.ClosedSurveyResponseDate = CType(WC_Data.GetDataReaderItemValue("ClosedSurveyResponseDate", DataReader), Date)
        End If

        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then
            obj.SalesID = CType(WC_Data.GetDataReaderItemValue("SalesID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("TaskIsError", DataReader) = True Then
            obj.TaskIsError = CType(WC_Data.GetDataReaderItemValue("TaskIsError", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("PhoneCall", DataReader) = True Then
            obj.PhoneCall = CType(WC_Data.GetDataReaderItemValue("PhoneCall", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("DidNotRespond", DataReader) = True Then
            obj.DidNotRespond = CType(WC_Data.GetDataReaderItemValue("DidNotRespond", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("FirstTimeResolution", DataReader) = True Then
            obj.FirstTimeResolution = CType(WC_Data.GetDataReaderItemValue("FirstTimeResolution", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("HowTo", DataReader) = True Then
            obj.HowTo = CType(WC_Data.GetDataReaderItemValue("HowTo", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("Technical", DataReader) = True Then
            obj.Technical = CType(WC_Data.GetDataReaderItemValue("Technical", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("ContactProfileID", DataReader) = True Then
            obj.ContactProfileID = CType(WC_Data.GetDataReaderItemValue("ContactProfileID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Impact", DataReader) = True Then
            obj.Impact = CType(WC_Data.GetDataReaderItemValue("Impact", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Severity", DataReader) = True Then
            obj.Severity = CType(WC_Data.GetDataReaderItemValue("Severity", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("LevelOfEffort", DataReader) = True Then
            obj.LevelOfEffort = CType(WC_Data.GetDataReaderItemValue("LevelOfEffort", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("FYIOnly", DataReader) = True Then
            obj.FYIOnly = CType(WC_Data.GetDataReaderItemValue("FYIOnly", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("Magnitude", DataReader) = True Then
            obj.Magnitude = CType(WC_Data.GetDataReaderItemValue("Magnitude", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Release", DataReader) = True Then
            obj.Release = CType(WC_Data.GetDataReaderItemValue("Release", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("NoAction", DataReader) = True Then
            obj.NoAction = CType(WC_Data.GetDataReaderItemValue("NoAction", DataReader), Boolean)
        End If

        If WC_Data.DataReaderHasColumn("RelatedTaskID", DataReader) = True Then
            obj.RelatedTaskID = CType(WC_Data.GetDataReaderItemValue("RelatedTaskID", DataReader), Integer)
        End If

        If WC_Data.DataReaderHasColumn("Custom1", DataReader) = True Then
            obj.Custom1 = CType(WC_Data.GetDataReaderItemValue("Custom1", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Custom2", DataReader) = True Then
            obj.Custom2 = CType(WC_Data.GetDataReaderItemValue("Custom2", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Custom3", DataReader) = True Then
            obj.Custom3 = CType(WC_Data.GetDataReaderItemValue("Custom3", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Custom4", DataReader) = True Then
            obj.Custom4 = CType(WC_Data.GetDataReaderItemValue("Custom4", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("Custom5", DataReader) = True Then
            obj.Custom5 = CType(WC_Data.GetDataReaderItemValue("Custom5", DataReader), String)
        End If

        ' The columns from here on come only from joins and subqueries. GetTask and GetTaskList
        ' supply all of them, FillTasksCollection supplies only ProfileName, and the Tasks-only
        ' queries supply none.
        If WC_Data.DataReaderHasColumn("ProfileName", DataReader) = True Then
            obj.ProfileName = CType(WC_Data.GetDataReaderItemValue("ProfileName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ProjectName", DataReader) = True Then
            obj.ProjectName = CType(WC_Data.GetDataReaderItemValue("ProjectName", DataReader), String)
        End If

        If WC_Data.DataReaderHasColumn("AssignedToName", DataReader) = True Then
            obj.AssignedToName = CType(WC_Data.GetDataReaderItemValue("AssignedToName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedToFullName", DataReader) = True Then
            obj.AssignedToFullName = CType(WC_Data.GetDataReaderItemValue("AssignedToFullName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedToEmail", DataReader) = True Then
            obj.AssignedToEmail = CType(WC_Data.GetDataReaderItemValue("AssignedToEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedToDepartment", DataReader) = True Then
            obj.AssignedToDepartment = CType(WC_Data.GetDataReaderItemValue("AssignedToDepartment", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedToDepartmentID", DataReader) = True Then
            obj.AssignedToDepartmentID = CType(WC_Data.GetDataReaderItemValue("AssignedToDepartmentID", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedToSubDepartment", DataReader) = True Then
            obj.AssignedToSubDepartment = CType(WC_Data.GetDataReaderItemValue("AssignedToSubDepartment", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedToSubDepartmentID", DataReader) = True Then
            obj.AssignedToSubDepartmentID = CType(WC_Data.GetDataReaderItemValue("AssignedToSubDepartmentID", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedByName", DataReader) = True Then
            obj.AssignedByName = CType(WC_Data.GetDataReaderItemValue("AssignedByName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedByFullName", DataReader) = True Then
            obj.AssignedByFullName = CType(WC_Data.GetDataReaderItemValue("AssignedByFullName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedByEmail", DataReader) = True Then
            obj.AssignedByEmail = CType(WC_Data.GetDataReaderItemValue("AssignedByEmail", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedByDepartment", DataReader) = True Then
            obj.AssignedByDepartment = CType(WC_Data.GetDataReaderItemValue("AssignedByDepartment", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedByDepartmentID", DataReader) = True Then
            obj.AssignedByDepartmentID = CType(WC_Data.GetDataReaderItemValue("AssignedByDepartmentID", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedBySubDepartment", DataReader) = True Then
            obj.AssignedBySubDepartment = CType(WC_Data.GetDataReaderItemValue("AssignedBySubDepartment", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AssignedBySubDepartmentID", DataReader) = True Then
            obj.AssignedBySubDepartmentID = CType(WC_Data.GetDataReaderItemValue("AssignedBySubDepartmentID", DataReader), String)
        End If
    End Sub
    ''' <summary>
    ''' Loads the given tasks straight into a caller-supplied observable collection, appending to
    ''' whatever it already holds and recording originals for each task. Hours is read from the
    ''' Tasks.Hours column instead of summing time rows. Only Profile is joined, so ProfileName is
    ''' the only display field set; the project, assigned-to and assigned-by fields keep their
    ''' defaults.
    ''' </summary>
    Public Sub FillTasksCollection(ByVal Collection As System.Collections.ObjectModel.ObservableCollection(Of WC_Task), ByVal TaskIDs As System.Collections.Generic.List(Of Integer))

        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select " & _
                            " ISNULL(Tasks.TaskId, 0) AS TaskId, " & _
                            " ISNULL(Tasks.Descr, '') AS Descr, " & _
                            " ISNULL(Tasks.UserNum, 0) AS UserNum, " & _
                            " ISNULL(Tasks.Priority, '') AS Priority, " & _
                            " ISNULL(Tasks.MustConfirm, 0) AS MustConfirm, " & _
                            " ISNULL(Tasks.Confirmed, 0) AS Confirmed, " & _
                            " ISNULL(Tasks.ConfirmedDate, '1/1/1900') AS ConfirmedDate, " & _
                            " ISNULL(Tasks.ConfirmedBy, 0) AS ConfirmedBy, " & _
                            " ISNULL(Tasks.TaskType, '') AS TaskType, " & _
                            " ISNULL(Tasks.DateCreated, '1/1/1900') AS DateCreated, " & _
                            " ISNULL(Tasks.DateChanged, '1/1/1900') AS DateChanged, " & _
                            " ISNULL(Tasks.ChangedBy, '') AS ChangedBy, " & _
                            " ISNULL(Tasks.DateDue, '1/1/1900') AS DateDue, " & _
                            " ISNULL(Tasks.ReminderFlag, 0) AS ReminderFlag, " & _
                            " ISNULL(Tasks.Reminder, '1/1/1900') AS Reminder, " & _
                            " ISNULL(Tasks.Started, 0) AS Started, " & _
                            " ISNULL(Tasks.DateStarted, '1/1/1900') AS DateStarted, " & _
                            " ISNULL(Tasks.StartedBy, 0) AS StartedBy, " & _
                            " ISNULL(Tasks.Closed, 0) AS Closed, " & _
                            " ISNULL(Tasks.DateClosed, '') AS DateClosed, " & _
                            " ISNULL(Tasks.ClosedBy, 0) AS ClosedBy, " & _
                            " ISNULL(Tasks.GlobalTask, 0) AS GlobalTask, " & _
                            " ISNULL(Tasks.ContactID, 0) AS ContactID, " & _
                            " ISNULL(Tasks.ProfileID, 0) AS ProfileID, " & _
                            " ISNULL(Tasks.Notes, '') AS Notes, " & _
                            " ISNULL(Tasks.ProjectID, 0) AS ProjectID, " & _
                            " ISNULL(Tasks.Hours, 0) AS Hours, " & _
                            " ISNULL(Tasks.IsPublic, 0) AS IsPublic, " & _
                            " ISNULL(Tasks.AssignedBy, 0) AS AssignedBy, " & _
                            " ISNULL(Tasks.DateAssigned, '1/1/1900') AS DateAssigned, " & _
                            " ISNULL(Tasks.HoursProjected, 0) AS HoursProjected, " & _
                            " ISNULL(Tasks.NotifyWhenComplete, '') AS NotifyWhenComplete, " & _
                            " ISNULL(Tasks.Budget, 0) AS Budget, " & _
                            " ISNULL(Tasks.Actual, 0) AS Actual, " & _
                            " ISNULL(Tasks.CreateContactOnClose, 0) AS CreateContactOnClose, " & _
                            " ISNULL(Tasks.PublicNotes, '') AS PublicNotes, " & _
                            " ISNULL(Tasks.ParentTaskID, 0) AS ParentTaskID, " & _
                            " ISNULL(Tasks.PercentComplete, 0) AS PercentComplete, " & _
                            " ISNULL(Tasks.URL, '') AS URL, " & _
                            " ISNULL(Tasks.OriginalDateDue, '1/1/1900') AS OriginalDateDue, " & _
                            " ISNULL(Tasks.EstimatedStartDate, '1/1/1900') AS EstimatedStartDate, " & _
                            " ISNULL(Tasks.DaysDueFromParentTaskClosed, 0) AS DaysDueFromParentTaskClosed, " & _
                            " ISNULL(Tasks.Milestone, 0) AS Milestone, " & _
                            " ISNULL(Tasks.FirstResponse, '1/1/1900') AS FirstResponse, " & _
                            " ISNULL(Tasks.InitialRequest, '1/1/1900') AS InitialRequest, " & _
                            " ISNULL(Tasks.ClosedSurveyResponse, 0) AS ClosedSurveyResponse, " & _
                            " ISNULL(Tasks.ClosedSurveyResponseDate, '1/1/1900') AS ClosedSurveyResponseDate, " & _
                            " ISNULL(Tasks.SalesID, '') AS SalesID, " & _
                            " ISNULL(Tasks.TaskIsError, 0) AS TaskIsError, " & _
                            " ISNULL(Tasks.PhoneCall, 0) AS PhoneCall, " & _
                            " ISNULL(Tasks.DidNotRespond, 0) AS DidNotRespond, " & _
                            " ISNULL(Tasks.FirstTimeResolution, 0) AS FirstTimeResolution, " & _
                            " ISNULL(Tasks.HowTo, 0) AS HowTo, " & _
                            " ISNULL(Tasks.Technical, 0) AS Technical, " & _
                            " ISNULL(Tasks.ContactProfileID, '') AS ContactProfileID, " & _
                            " ISNULL(Tasks.Impact, '') AS Impact, " & _
                            " ISNULL(Tasks.Severity, '') AS Severity, " & _
                            " ISNULL(Tasks.LevelOfEffort, '') AS LevelOfEffort, " & _
                            " ISNULL(Tasks.FYIOnly, 0) AS FYIOnly, " & _
                            " ISNULL(Tasks.Magnitude, '') AS Magnitude, " & _
                            " ISNULL(Tasks.Release, '') AS Release, " & _
                            " ISNULL(Tasks.NoAction, 0) AS NoAction, " & _
                            " ISNULL(Tasks.RelatedTaskID, 0) AS RelatedTaskID, " & _
                            " ISNULL(Tasks.Custom1, '') AS Custom1, " & _
                            " ISNULL(Tasks.Custom2, '') AS Custom2, " & _
                            " ISNULL(Tasks.Custom3, '') AS Custom3, " & _
                            " ISNULL(Tasks.Custom4, '') AS Custom4, " & _
                            " ISNULL(Tasks.Custom5, '') AS Custom5, " & _
            "ISNULL(Profile.ReportName, '') as ProfileName From Tasks " & _
            "Left Outer Join Profile On Tasks.ProfileID = Profile.ProfileID " & _
            "Where TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & ")"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                Dim obj As New WC_Task
                MapDataReaderToObject(obj_Data.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ' ObservableCollection raises its change notification on each Add, so a bound view
                ' sees one event per task.
                Collection.Add(obj)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the contents of mobj_TaskContacts, exposed as TaskContacts and TaskContactsView,
    ''' with the Contact_View rows linked to any of the given tasks, newest contact first. Rows
    ''' whose Contact_TaskID is 0 or below are excluded even if 0 is in the list. Because the table
    ''' is cleared first, a call that fails leaves it without its earlier rows.
    ''' </summary>
    Public Sub FillTaskContacts(ByVal Table As System.Data.DataTable, ByVal TaskIDs As System.Collections.Generic.List(Of Integer))

        Dim obj_Data As New WC_Data("")

        Try
            If mobj_TaskContacts Is Nothing Then
                mobj_TaskContacts = New System.Data.DataTable("TaskContacts")
            End If
            ' DataTable.Clear drops the rows but keeps the table and its columns, so repeated
            ' calls do not pile up rows.
            mobj_TaskContacts.Clear()
            obj_Data.SetCommandTimeout(90)
            Dim strWhere As String = ""
            strWhere = " Contact_TaskID > 0 AND Contact_TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & ")"
            Dim strSQLCommand As String = "Select Contact_ContactId, Contact_ProfileId, Contact_ContactDate, Contact_ContactType, Contact_Descr, Contact_DateCreated, Contact_DateChanged, Contact_ReminderDate, Contact_TalkedWith, Contact_Contactee, Contact_ContacteeUserNum, Contact_Subject, Contact_Hours, Contact_ChangedBy, Contact_MessageID, Contact_SalesID, Contact_TaskID, Contact_TalkedWithEmail, Contact_ContacteeEmail, Contact_IsPublic, Contact_ProjectID, Profile_View_Profile_ReportName From Contact_View Where " & strWhere & " Order By Contact_ContactDate DESC"
            Try
                Dim obj_Da As System.Data.SqlClient.SqlDataAdapter = obj_Data.GetDataAdapter(strSQLCommand, Nothing, Nothing, System.Data.CommandType.Text, Nothing)
                ' Fill adds the query's columns on the first call when the table has none; later
                ' calls put rows into the same columns.
                obj_Da.Fill(mobj_TaskContacts)
            Catch ex As Exception
                Throw ex
            Finally
                ' The inner Finally disposes obj_Data once Fill has run or failed, so the outer
                ' Try only rethrows.
                obj_Data.Dispose()
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as FillTaskContacts, but for TaskHours_View. It clears mobj_TaskHours and fills
    ''' it with the time rows of the given tasks, along with the user name, full name and email from
    ''' the view. TaskHours_TaskID values of 0 or below are excluded, and with no ORDER BY the rows
    ''' come in server order.
    ''' </summary>
    Public Sub FillTaskHours(ByVal Table As System.Data.DataTable, ByVal TaskIDs As System.Collections.Generic.List(Of Integer))

        Dim obj_Data As New WC_Data("")

        Try
            If mobj_TaskHours Is Nothing Then
                mobj_TaskHours = New System.Data.DataTable("TaskHours")
            End If
            mobj_TaskHours.Clear()
            obj_Data.SetCommandTimeout(90)
            Dim strWhere As String = ""
            strWhere = " TaskHours_TaskID > 0 AND TaskHours_TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & ")"
            Dim strSQLCommand As String = "Select TaskHours_ID, TaskHours_TaskID, TaskHours_Usernum, TaskHours_Username, TaskHours_Date, TaskHours_Hours, TaskHours_Descr, TaskHours_DateCreated, TaskHours_DateChanged, TaskHours_ChangedBy, Users_UserName, Users_FullName, Users_Email From TaskHours_View Where " & strWhere
            Try
                Dim obj_Da As System.Data.SqlClient.SqlDataAdapter = obj_Data.GetDataAdapter(strSQLCommand, Nothing, Nothing, System.Data.CommandType.Text, Nothing)
                obj_Da.Fill(mobj_TaskHours)
            Catch ex As Exception
                Throw ex
            Finally
                obj_Data.Dispose()
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fills a new DataRow with the same neutral values the select queries use for NULLs: 0 for
    ''' numbers and keys, '' for text, False for flags and 1/1/1900 for dates. The exceptions are
    ''' DateCreated and DateChanged, which get the current time, and ChangedBy, which gets the
    ''' session user name. The row's table must have every column named here, because the DataRow
    ''' indexer throws for a missing name and the fields after it then stay unset.
    ''' </summary>
    Public Sub SetDefaultRowValues(ByVal Row As System.Data.DataRow)
        Row("TaskId") = 0 'This Should Get Overwritten By The Database Insert If It Is Set To AutoNumber
        Row("Descr") = ""
        Row("UserNum") = 0
        Row("Priority") = ""
        Row("MustConfirm") = False
        Row("Confirmed") = False
        Row("ConfirmedDate") = #1/1/1900#
        Row("ConfirmedBy") = 0
        Row("TaskType") = ""
        ' These are assigned as strings, so the column's DataType decides how they are converted
        ' when stored.
        Row("DateCreated") = System.DateTime.Now.ToString
        Row("DateChanged") = System.DateTime.Now.ToString
        Row("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
        Row("DateDue") = #1/1/1900#
        Row("ReminderFlag") = False
        Row("Reminder") = #1/1/1900#
        Row("Started") = False
        Row("DateStarted") = #1/1/1900#
        Row("StartedBy") = 0
        Row("Closed") = False
        Row("DateClosed") = #1/1/1900#
        Row("ClosedBy") = 0
        Row("GlobalTask") = 0
        Row("ContactID") = 0
        Row("ProfileID") = 0
        Row("Notes") = ""
        Row("ProjectID") = 0
        Row("Hours") = 0
        Row("IsPublic") = False
        Row("AssignedBy") = 0
        Row("DateAssigned") = #1/1/1900#
        Row("HoursProjected") = 0
        Row("NotifyWhenComplete") = ""
        Row("Budget") = 0
        Row("Actual") = 0
        Row("CreateContactOnClose") = False
        Row("PublicNotes") = ""
        Row("ParentTaskID") = 0
        Row("PercentComplete") = 0
        Row("URL") = ""
        Row("OriginalDateDue") = #1/1/1900#
        Row("EstimatedStartDate") = #1/1/1900#
        Row("DaysDueFromParentTaskClosed") = 0
        Row("Milestone") = False
        Row("FirstResponse") = #1/1/1900#
        Row("InitialRequest") = #1/1/1900#
        Row("ClosedSurveyResponse") = 0
        Row("ClosedSurveyResponseDate") = #1/1/1900#
        Row("SalesID") = 0
        Row("TaskIsError") = False
        Row("PhoneCall") = False
        Row("DidNotRespond") = False
        Row("FirstTimeResolution") = False
        Row("HowTo") = False
        Row("Technical") = False
        Row("ContactProfileID") = 0
        Row("Impact") = ""
        Row("Severity") = ""
        Row("LevelOfEffort") = ""
        Row("FYIOnly") = False
        Row("Magnitude") = ""
        Row("Release") = ""
        Row("NoAction") = False
        Row("RelatedTaskID") = 0
        Row("Custom1") = ""
        Row("Custom2") = ""
        Row("Custom3") = ""
        Row("Custom4") = ""
        Row("Custom5") = ""
    End Sub
    ''' <summary>
    ''' Returns task type names for a pick list, optionally led by BlankeValueDescription. Rows
    ''' whose Inactive is not 1 come first, then inactive ones, each group sorted by name. Inactive
    ''' names carry a ' (Inactive)' suffix, so an inactive 'Billing' appears as 'Billing (Inactive)'
    ''' and will not equal a stored TaskType of 'Billing' until the suffix is removed.
    ''' </summary>
    Public Function GetTaskTypes(Optional ByVal IncludeBlankValue As Boolean = False, Optional ByVal BlankeValueDescription As String = "") As System.Collections.Generic.List(Of String)
        Dim objResults As New Generic.List(Of String)
        If IncludeBlankValue = True Then
            objResults.Add(BlankeValueDescription)
        End If
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select CASE WHEN Inactive = 1 THEN TaskType + ' (Inactive)' ELSE TaskType END as TaskType From TaskType Order By Inactive, TaskType"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                objResults.Add(obj_Data.DataReader.GetString(0))
            End While
            obj_Data.CloseDataReader()
            obj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Returns every task in the listed projects as WC_Task objects. SELECT * brings raw Tasks
    ''' columns without ISNULL and without the joined names, and, unlike GetTaskList, no originals
    ''' are recorded. Hours here is the stored column. A 0 in the list returns every task with
    ''' ProjectID 0.
    ''' </summary>
    Public Function GetRelatedProjectTasksFromProjectIDs(ByVal ProjectIDs As System.Collections.Generic.List(Of Integer)) As System.Collections.Generic.List(Of WC_Task)
        Dim objResults As New List(Of WC_Task)
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select * From Tasks Where ProjectID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProjectIDs, False) & ")"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                Dim obj As New WC_Task
                MapDataReaderToObject(obj_Data.DataReader, obj)
                objResults.Add(obj)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Finds the projects of the given tasks and returns every task in those projects, the given
    ''' ones included; a task in project 3 yields all of project 3's tasks. A given task with
    ''' ProjectID 0 pulls in every task with ProjectID 0, since the subquery returns 0 like any
    ''' other ID.
    ''' </summary>
    Public Function GetRelatedProjectTasksFromTaskIDs(ByVal TaskIDs As System.Collections.Generic.List(Of Integer)) As System.Collections.Generic.List(Of WC_Task)
        Dim objResults As New List(Of WC_Task)
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select * From Tasks Where ProjectID in (Select ProjectID From Tasks Tasks2 Where Tasks2.TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & "))"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                Dim obj As New WC_Task
                MapDataReaderToObject(obj_Data.DataReader, obj)
                objResults.Add(obj)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Returns the milestone tasks of the listed projects with only Descr and TaskId set, because
    ''' the mapper fills just the columns present. These objects work for display but not for
    ''' Update, which writes every column.
    ''' </summary>
    Public Function GetRelatedProjectMilestoneTasksFromProjectIDsList(ByVal ProjectIDs As System.Collections.Generic.List(Of Integer)) As System.Collections.Generic.List(Of WC_Task)
        Dim objResults As New List(Of WC_Task)
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select Descr, TaskId From Tasks Where Milestone = 1 And ProjectID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProjectIDs, False) & ")"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                Dim obj As New WC_Task
                MapDataReaderToObject(obj_Data.DataReader, obj)
                objResults.Add(obj)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Pick-list form of the milestone lookup by task. It returns an optional first entry with ID 0
    ''' and NoneDescription, then one entry per milestone in the projects of the given tasks, with
    ''' Description from Descr and ID from TaskId. RelatedID is set only on the none entry.
    ''' SqlDataReader.GetString throws on a NULL Descr, so a milestone without a description stops
    ''' the listing.
    ''' </summary>
    Public Function GetRelatedProjectMilestoneTasksFromTaskIDsList(ByVal TaskIDs As System.Collections.Generic.List(Of Integer), Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As System.Collections.Generic.List(Of WC_PickList)
        Dim objResults As New List(Of WC_PickList)
        If IncludeNoneValue = True Then
            Dim objPickList As New WC_PickList
            objPickList.ID = 0
            objPickList.Description = NoneDescription
            objPickList.RelatedID = 0
            objResults.Add(objPickList)
        End If
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select Descr, TaskId From Tasks Where Milestone = 1 And ProjectID in (Select ProjectID From Tasks Tasks2 Where Tasks2.TaskID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & "))"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                Dim objPickList As New WC_PickList
                objPickList.Description = obj_Data.DataReader.GetString(0)
                objPickList.ID = obj_Data.DataReader.GetInt32(1)
                objResults.Add(objPickList)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Wraps one TaskID in a list for GetRelatedProjectMilestoneTasksFromTaskIDsList. That method
    ''' has no ProjectID &lt;&gt; 0 filter, so a task without a project lists the milestones that
    ''' also have ProjectID 0.
    ''' </summary>
    Public Function GetRelatedProjectMilestoneTasksFromTaskID(ByVal TaskID As Integer, Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As System.Collections.Generic.List(Of WC_PickList)
        Dim objResults As New List(Of WC_PickList)
        Dim TaskIDs As New System.Collections.Generic.List(Of Integer)
        TaskIDs.Add(TaskID)
        Return GetRelatedProjectMilestoneTasksFromTaskIDsList(TaskIDs, IncludeNoneValue, NoneDescription)
    End Function
    ''' <summary>
    ''' Same pick-list shape as the task-based version but keyed by project IDs. The ProjectID
    ''' &lt;&gt; 0 test excludes milestones without a project even when 0 is passed.
    ''' </summary>
    Public Function GetRelatedProjectMilestoneTasksFromProjectIDsPickList(ByVal ProjectIDs As System.Collections.Generic.List(Of Integer), Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As System.Collections.Generic.List(Of WC_PickList)
        Dim objResults As New List(Of WC_PickList)
        If IncludeNoneValue = True Then
            Dim objPickList As New WC_PickList
            objPickList.ID = 0
            objPickList.Description = NoneDescription
            objPickList.RelatedID = 0
            objResults.Add(objPickList)
        End If
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select Descr, TaskId From Tasks Where Milestone = 1 And ProjectID <> 0 And ProjectID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProjectIDs, False) & ")"
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                Dim objPickList As New WC_PickList
                objPickList.Description = obj_Data.DataReader.GetString(0)
                objPickList.ID = obj_Data.DataReader.GetInt32(1)
                objResults.Add(objPickList)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return objResults
    End Function
    ''' <summary>
    ''' Single-project wrapper. Because of the ProjectID &lt;&gt; 0 filter, ProjectID 0 returns only
    ''' the optional none entry.
    ''' </summary>
    Public Function GetRelatedProjectMilestoneTasksFromProjectID(ByVal ProjectID As Integer, Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As System.Collections.Generic.List(Of WC_PickList)
        Dim objResults As New List(Of WC_PickList)
        Dim ProjectIDs As New System.Collections.Generic.List(Of Integer)
        ProjectIDs.Add(ProjectID)
        Return GetRelatedProjectMilestoneTasksFromProjectIDsPickList(ProjectIDs, IncludeNoneValue, NoneDescription)
    End Function
    ''' <summary>
    ''' Read by ClosedTaskNotifyRoutine. True gives HTML messages containing the survey link and
    ''' break-tagged public notes; False gives plain text without the survey line.
    ''' </summary>
    Private mbol_TaskClosingNotificationAddClosedSurveyTask As Boolean = False
    Public Property TaskClosingNotificationAddClosedSurveyTask() As Boolean
        Get
            Return mbol_TaskClosingNotificationAddClosedSurveyTask
        End Get
        Set(ByVal Value As Boolean)
            mbol_TaskClosingNotificationAddClosedSurveyTask = Value
        End Set
    End Property
    ''' <summary>
    ''' Filled by ClosedTaskNotifyRoutine during Save and never cleared in this class, so it grows
    ''' across Save calls until a caller empties or replaces it. This class queues the notifications
    ''' but sends nothing.
    ''' </summary>
    Private mlst_TaskClosingNotifications As New List(Of WC_TaskClosingNotification)
    Public Property TaskClosingNotifications() As System.Collections.Generic.List(Of WC_TaskClosingNotification)
        Get
            Return mlst_TaskClosingNotifications
        End Get
        Set(ByVal Value As System.Collections.Generic.List(Of WC_TaskClosingNotification))
            mlst_TaskClosingNotifications = Value
        End Set
    End Property

    ''' <summary>
    ''' Looks up the ASF value of a profile whose Email equals the first usable address and that has
    ''' a ProfileRelations row linking it to ParentProfileID. Only the first non-blank entry that
    ''' passes ValidEmail is queried, and Exit For ends the loop after it whether or not a profile
    ''' matched, so later addresses are never tried. With no usable address the result is ''.
    ''' </summary>
    Public Function GetTalkedWithValue(ByVal SendToEmails As System.Collections.Generic.List(Of String), ByVal ParentProfileID As Integer) As String
        Dim strTalkedWith As String = ""
        Dim obj_Data As New WC_Data("")
        Try
            For Each strEmail As String In SendToEmails
                If strTalkedWith = "" And strEmail.Trim <> "" And WC_EmailUtilities.ValidEmail(strEmail) = True Then
                    Dim strSQLCommand As String = "Select ASF From Profile Where Email = " & WC_Data.GetStringSQLValue(strEmail) & " AND ISNULL((Select top 1 ProfileRelations.RelProfileID From ProfileRelations Where ProfileRelations.ProfileID = Profile.ProfileID and ProfileRelations.RelProfileID = " & ParentProfileID.ToString & "), 0) <> 0"
                    ' The scalar result is converted to a string; what it yields when no profile
                    ' matches depends on ExecuteScalarCommand.
                    strTalkedWith = obj_Data.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return strTalkedWith
    End Function
    ''' <summary>
    ''' Post-save step for tasks in the batch. For each Added or Modified task it may log a contact
    ''' against the task's profile and may queue a closing notification; Removed and Unchanged tasks
    ''' are ignored. Both conditions test Closed itself rather than a change to it, so a task
    ''' already closed that is saved again as Modified qualifies again and gets another contact and
    ''' another notification.
    ''' </summary>
    Private Sub ClosedTaskNotifyRoutine(ByVal Collection As System.Collections.Generic.List(Of WC_Task))
        Dim objContactMgr As New WC_ContactManager
        Dim objProjectMgr As New WC_ProjectManager
        'Create Contacts On Task Close For Those That Requires It - As A Log Of Completed Activity:
        '***********************************************************************************
        For Each objTaskRow As TeltaTia.WC_Task In Collection
            If objTaskRow.ObjectCollectionState = WC_Task.WC_ObjectCollectionState.Modified Or objTaskRow.ObjectCollectionState = WC_Task.WC_ObjectCollectionState.Added Then
                ' A contact is logged only when the task has a profile, CreateContactOnClose is
                ' set and the task is closed. The contact's subject is the task description, its
                ' body the public notes, its contactee the session user name, and its date today.
                If objTaskRow.ProfileID > 0 AndAlso objTaskRow.CreateContactOnClose = True AndAlso objTaskRow.Closed = True Then
                    ' NotifyWhenComplete is split on semicolons. Split does not trim, so entries
                    ' keep any surrounding spaces, and blank entries are passed on for
                    ' GetTalkedWithValue to skip.
                    Dim strContacts() As String = objTaskRow.NotifyWhenComplete.ToString.Trim.Split(";".ToCharArray)
                    Dim strTalkedWith As String = ""
                    Dim lstEmails As New List(Of String)
                    For Each strEmail As String In strContacts
                        lstEmails.Add(strEmail)
                    Next
                    strTalkedWith = GetTalkedWithValue(lstEmails, objTaskRow.ProfileID)
                    ' Passes Nothing for connection and transaction, so this insert is not handed
                    ' Save's transaction objects.
                    WC_ContactManager.Insert(New WelviNo.WC_Contact With {.ContactDate = System.DateTime.Today.ToShortDateString, .Descr = objTaskRow.PublicNotes, .Contactee = WC_ApplicationManager.ApplicationInstance.WC_Username, .ContactType = "", .ProfileId = objTaskRow.ProfileID, .TalkedWith = strTalkedWith, .Subject = objTaskRow.Descr, .Hours = 0, .ReminderDate = #1/1/1900#}, Nothing, Nothing)
                End If
                Dim bolTaskIsClosed As Boolean = False
                If objTaskRow.Closed Then
                    bolTaskIsClosed = True
                End If
                ' A notification needs a closed task and a non-blank NotifyWhenComplete; this part
                ' runs even when CreateContactOnClose is off.
                If bolTaskIsClosed = True And objTaskRow.NotifyWhenComplete.Trim <> "" Then
                    Dim strSendTo As String = objTaskRow.NotifyWhenComplete.Trim
                    Dim intTaskID As Integer = 0
                    ' RelatedTaskID is converted to text and parsed back, which for an Integer
                    ' property succeeds. The related task's assigned-to user is therefore looked
                    ' up even when RelatedTaskID is 0, and GetTaskUser returns an empty WC_User
                    ' when no task has that ID.
                    If Integer.TryParse(objTaskRow.RelatedTaskID, intTaskID) Then
                        Dim strAssignedToUserEmail As String = GetAssignedToUser(intTaskID).Email
                        ' At this point strSendTo already holds the non-blank NotifyWhenComplete,
                        ' so the Else branch runs and the address is appended after a semicolon.
                        If strAssignedToUserEmail.Trim <> "" Then
                            If strSendTo.Trim = "" Then
                                strSendTo = strSendTo & strAssignedToUserEmail
                            Else
                                strSendTo = strSendTo & ";" & strAssignedToUserEmail
                            End If
                        End If
                    End If
                    ' strSendTo only decides whether this block runs; the notification's EmailTo
                    ' below is set from NotifyWhenComplete alone.
                    If strSendTo.Trim <> "" Then
                        ' The survey link is rooted at the application's WebRoot and ends with the
                        ' task's ID as the TID query value.
                        Dim strSurveyURL As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/external/WCPages/_CustomPages/WELRANO/TaskResolutionSurvey.aspx?TID=" & objTaskRow.TaskId
                        Dim strSurveyText As String = "We hope you're satisfied with the resolution.  Please click <a href='" & strSurveyURL & "'>here</a> and take a moment to rate your experience with BelbeNix Support."
                        Dim strRelatedProject As String = ""
                        If objTaskRow.ProjectID > 0 Then
                            ' A project name is added to the subject only for a positive ProjectID
                            ' whose name is not blank.
                            Dim strProjectName As String = WC_ProjectManager.GetProjectName(objTaskRow.ProjectID)
                            If strProjectName.Trim <> "" Then
                                strRelatedProject = " - Related to the " & strProjectName & " project."
                            End If
                        End If
                        Dim objTaskClosingNotification As New WC_TaskClosingNotification
                        objTaskClosingNotification.EmailTo = objTaskRow.NotifyWhenComplete
                        objTaskClosingNotification.SurveyText = strSurveyText
                        objTaskClosingNotification.SurveyURL = strSurveyURL
                        ' The HTML body joins the description, survey text and public notes with
                        ' <p> tags. The plain body separates description and notes with blank
                        ' lines and leaves out the survey text, though SurveyText and SurveyURL
                        ' are set on the notification either way.
                        If Me.TaskClosingNotificationAddClosedSurveyTask = True Then
                            objTaskClosingNotification.IsHTML = True
                            objTaskClosingNotification.Message = "The following task has been completed:<p>" & objTaskRow.Descr & "<p>" & strSurveyText & "<p>" & WC_WebUtilities.AddBreakTags(objTaskRow.PublicNotes)
                        Else
                            objTaskClosingNotification.Message = "The following task has been completed:" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & objTaskRow.Descr & Chr(13) & Chr(10) & Chr(13) & Chr(10) & objTaskRow.PublicNotes
                        End If
                        ' For TaskId 42 in a project named X, the subject reads 'Task Completed -
                        ' (TaskID=42) - Related to the X project.'; without a project name it ends
                        ' after the closing parenthesis.
                        objTaskClosingNotification.Subject = "Task Completed - (TaskID=" & objTaskRow.TaskId.ToString & ")" & strRelatedProject
                        objTaskClosingNotification.TaskID = objTaskRow.TaskId
                        mlst_TaskClosingNotifications.Add(objTaskClosingNotification)
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Closes a task directly by setting Closed and stamping DateClosed with the database server's
    ''' GetDate() time. Because it bypasses Save, there is no audit entry, no contact, no closing
    ''' notification and no ClosedBy or ChangedBy update, and no transaction is used.
    ''' </summary>
    Public Sub CloseTaskNoNotice(ByVal intTaskID As Integer)
        Dim obj_Data As New WC_Data("")
        Dim strSQLCommand As String = "Update Tasks Set Closed = 1, DateClosed = GetDate() Where TaskID = " & intTaskID.ToString
        obj_Data.ExecuteUpdateCommand(strSQLCommand, Nothing, Nothing)
        obj_Data.Dispose()
    End Sub
    ''' <summary>
    ''' Runs SELECT * From Users with the given clause and maps each row into the same WC_User, so
    ''' when several rows match, the last one read wins.
    ''' </summary>
    Private Shared Function GetTaskUser(ByVal TaskWhereClause As String) As WelviNo.WC_User
        Dim obj As New WC_User
        Dim obj_Data As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select * From Users Where " & TaskWhereClause
            obj_Data.OpenDataReader(strSQLCommand, System.Data.CommandType.Text, Nothing)
            While obj_Data.DataReader.Read
                WC_UserManager.MapDataReaderToObject(obj_Data.DataReader, obj)
            End While
            obj_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            obj_Data.Dispose()
        End Try
        Return obj 'Return The Value Even If The User Is Nothing So That We Do Not Produce Null Object Reference
    End Function
    Public Shared Function GetAssignedToUser(ByVal TaskID As Integer) As WelviNo.WC_User
        ' The subquery picks the task's UserNum. For an unknown TaskID it returns NULL, no user
        ' matches, and the blank WC_User is returned.
        Return GetTaskUser(" UserNum = (Select UserNum From Tasks Where TaskID = " & TaskID.ToString & ")")
    End Function
    Public Shared Function GetAssignedByUser(ByVal TaskID As Integer) As WelviNo.WC_User
        ' Same lookup, but through the task's AssignedBy column, so an AssignedBy of 0 matches a
        ' user only if one has UserNum 0.
        Return GetTaskUser(" UserNum = (Select AssignedBy From Tasks Where TaskID = " & TaskID.ToString & ")")
    End Function
End Class
