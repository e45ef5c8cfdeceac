' Stores and loads scheduled report jobs in the Jobs table, together with their report parameter
' values, and supplies the option lists and cron strings used to set up schedules. Insert, Update
' and Delete build SQL text from WC_Job objects. They run on the inherited TransactionConnection
' and TransactionObject when these are set, and Save sets them so that every write in a collection
' shares one transaction. After every write, RescheduleJobs requests a scheduler page so that all
' jobs are scheduled again. The read methods send each row through MapDataReaderToObject, and the
' two IncludeXInDataMapping flags decide whether that method also loads the job's user and
' parameter values.
Imports BelreNo.WC_ListHelper
Imports WelviNo
Imports WelviNo.WC_DataStructureBase

Public Class WC_JobManager
    Inherits WC_DataManagerBase


    'Property members
    Private mbol_IncludeUserInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, MapDataReaderToObject also loads the WC_User for each job with a positive
    ''' UserNum. This costs one extra lookup per row read, so it is off unless a caller turns it on.
    ''' </summary>
    Public Property IncludeUserInDataMapping() As Boolean
        Get
            Return mbol_IncludeUserInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeUserInDataMapping = value
        End Set
    End Property

    Private mbol_IncludeReportParamValuesInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, MapDataReaderToObject loads each job's report parameter values by JobID. It also
    ''' sets the job's UseRelativeDates flag if any of those values uses relative dates. It is off
    ''' by default, so plain reads leave ReportParamValues as WC_Job creates it.
    ''' </summary>
    Public Property IncludeReportParamValuesInDataMapping() As Boolean
        Get
            Return mbol_IncludeReportParamValuesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeReportParamValuesInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Inserts a job and its report parameter values, triggers rescheduling, and returns the new
    ''' JobID, which is also written back to obj.JobID. The CronSchedule column is written from an
    ''' empty string whatever obj.CronSchedule holds, while the seven Cron* columns come from the
    ''' object.
    ''' </summary>
    Public Function Insert(ByVal obj As WC_Job) As Int32
        Try
            Dim strSQL As String

            strSQL = "Insert Into Jobs" & _
             "(UserNum, Title, Description, JobType, DeliveryType, DisplayType, SQL, ValidateSQL, Email, URL, Frequency, DayOfWeek, DayOfMonth, NoEndDate, StartDate, EndDate, Inactive, ShowSummary, CronSchedule, DataQueryID, ReportPath, Subject, TimeZoneID, CronSecond, CronMinute, CronHour, CronDayOfMonth, CronMonth, CronDayOfWeek, CronYear)" & _
             "VALUES(" & obj.UserNum.ToString & ", " & WC_Data.GetStringSQLValue(obj.Title, 150) & ", " & WC_Data.GetStringSQLValue(obj.Description, 500) & ", " & WC_Data.GetStringSQLValue(obj.JobType, 50) & ", " & WC_Data.GetStringSQLValue(obj.DeliveryType, 50) & ", " & WC_Data.GetStringSQLValue(obj.DisplayType, 50) & ", " & WC_Data.GetStringSQLValue(obj.SQL, 1073741823) & ", " & WC_Data.GetBooleanSQLValue(obj.ValidateSQL) & ", " & WC_Data.GetStringSQLValue(obj.Email, 2000) & ", " & WC_Data.GetStringSQLValue(obj.URL, 4000) & ", " & WC_Data.GetStringSQLValue(obj.Frequency, 50) & ", " & obj.DayOfWeek.ToString & ", " & obj.DayOfMonth.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.NoEndDate) & ", " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & WC_Data.GetBooleanSQLValue(obj.ShowSummary) & ", " & _
             WC_Data.GetStringSQLValue("", 50) & ", " & obj.DataQueryID.ToString & ", " & WC_Data.GetStringSQLValue(obj.ReportPath, 4000) & ", " & WC_Data.GetStringSQLValue(obj.Subject, 150) & ", " & obj.TimeZoneID.ToString & ", " & WC_Data.GetStringSQLValue(obj.CronSecond, 50) & ", " & WC_Data.GetStringSQLValue(obj.CronMinute, 50) & ", " & WC_Data.GetStringSQLValue(obj.CronHour, 50) & ", " & WC_Data.GetStringSQLValue(obj.CronDayOfMonth, 50) & ", " & WC_Data.GetStringSQLValue(obj.CronMonth, 50) & ", " & WC_Data.GetStringSQLValue(obj.CronDayOfWeek, 50) & ", " & WC_Data.GetStringSQLValue(obj.CronYear, 50) & ")"

            'This is the method that actually does the physical insert into the database
            'An Insert statement is sent and the new ID of the inserted record is returned
            Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ' At most 50 active jobs are allowed, and the check runs before the insert. With
                ' 49 rows where Inactive = 0 the insert goes ahead. With 50 rows it throws and
                ' nothing is written. The count ignores the new job's own Inactive flag, so even
                ' an inactive job is refused at the limit.
                If CInt(daoWC_Data.ExecuteScalarCommand("Select Count(*) From Jobs Where Inactive = 0", WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) >= 50 Then
                    Throw New Exception("Only 50 Scheduled Reports Are Allowed.")
                End If
                ' ExecuteInsertCommand returns the new row's ID. Storing it on obj is what lets
                ' the parameter loop below link each value to this job, and what lets Save's
                ' caller see the ID.
                obj.JobID = daoWC_Data.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                If CInt(daoWC_Data.ExecuteScalarCommand("Select Count(*) From Jobs Where Inactive = 0", WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) >= 50 Then
                    Throw New Exception("Only 50 Scheduled Reports Are Allowed.")
                End If
                obj.JobID = daoWC_Data.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            ' The Jobs data object is released here. The parameter values below go through their
            ' own manager.
            daoWC_Data.Dispose()

            'Report Param
            If obj.ReportParamValues.Count > 0 Then
                ' This manager is only given ConnectionString, so its inserts do not use
                ' TransactionConnection or TransactionObject.
                Dim daoRPV As New WC_Job_ReportParamValueManager()

                daoRPV.ConnectionString = ConnectionString
                For Each RPV In obj.ReportParamValues
                    ' Each value takes the JobID that was just generated, so the parameter rows
                    ' point at the new job.
                    RPV.JobID = obj.JobID
                    ' This only ever sets the parameter's UseRelativeDates to True. A value
                    ' already marked True stays True when the job's flag is False.
                    If obj.UseRelativeDates Then RPV.ReportParameterValue.UseRelativeDates = True
                    daoRPV.Insert(RPV)
                Next
            End If

            ' This runs after every insert, including inserts inside Save, where it happens before
            ' the transaction is committed.
            RescheduleJobs()
            Return obj.JobID
        Catch ex As System.Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Creates a job filled with the class defaults, inserts it, and returns it with JobID set.
    ''' Because Insert enforces the 50-active-job limit, this can throw instead of returning.
    ''' </summary>
    Public Function InsertDefaultNewReportSchedulerJob(ByVal UserNum As Integer) As WC_Job
        Dim Job As New WC_Job
        Try

            ' The title ends in the current millisecond, a value from 0 to 999, for example
            ' "Scheduled Report 417". The subject copies this title.
            Job.Title = "Scheduled Report " + Date.Now.Millisecond.ToString
            Job.Subject = Job.Title
            Job.UserNum = UserNum
            Job.CronSchedule = GetDefaultCronSchedule()
            Job.CronSecond = GetDefaultCronSecond()
            Job.CronMinute = GetDefaultCronMinute()
            Job.CronHour = GetDefaultCronHour()
            Job.CronDayOfMonth = GetDefaultCronDayOfMonth()
            Job.CronMonth = GetDefaultCronMonth()
            Job.CronDayOfWeek = GetDefaultCronDayOfWeek()
            Job.CronYear = GetDefaultCronYear()
            Job.TimeZoneID = WC_AssociationInfoManager.GetTimeZoneID()
            Job.DisplayType = GetDefaultDisplayType()
            ' A new job starts with this fixed one-row query as its SQL text.
            Job.SQL = "Select Top 1 Profile_ReportName From Profile_View"
            ' User and Email are only filled in for a positive UserNum. Otherwise they keep
            ' whatever WC_Job gives them by default.
            If UserNum > 0 Then
                Job.User = WC_UserManager.GetUserByUserNum(Job.UserNum)
                Job.Email = Job.User.Email
            End If

            Insert(Job)

        Catch ex As Exception
            Throw (ex)
        End Try
        Return Job
    End Function
    ''' <summary>
    ''' Updates an existing Job record in the Jobs table
    ''' </summary>
    ''' <param name="obj">The Job object that will be used to update a record in the Jobs table</param>
    Public Sub Update(ByVal obj As WC_Job)
        Try
            Dim strSQL As String
            ' A job that is not an SQL command is saved with empty SQL. When MapDataReaderToObject
            ' later finds empty SQL and a positive DataQueryID, it refills SQL from that data
            ' query.
            If obj.IsSQLCommand = False Then
                obj.SQL = ""
            End If
            ' The columns match Insert, and CronSchedule is again written as an empty string. The
            ' WHERE clause picks the row by obj.JobID.
            strSQL = "Update Jobs Set " & _
            "UserNum = " & obj.UserNum.ToString & _
            ", Title = " & WC_Data.GetStringSQLValue(obj.Title, 150) & _
            ", Description = " & WC_Data.GetStringSQLValue(obj.Description, 500) & _
            ", JobType = " & WC_Data.GetStringSQLValue(obj.JobType, 50) & _
            ", DeliveryType = " & WC_Data.GetStringSQLValue(obj.DeliveryType, 50) & _
            ", DisplayType = " & WC_Data.GetStringSQLValue(obj.DisplayType, 50) & _
            ", SQL = " & WC_Data.GetStringSQLValue(obj.SQL, 1073741823) & _
            ", ValidateSQL = " & WC_Data.GetBooleanSQLValue(obj.ValidateSQL) & _
            ", Email = " & WC_Data.GetStringSQLValue(obj.Email, 2000) & _
            ", URL = " & WC_Data.GetStringSQLValue(obj.URL, 4000) & _
            ", Frequency = " & WC_Data.GetStringSQLValue(obj.Frequency, 50) & _
            ", DayOfWeek = " & obj.DayOfWeek.ToString & _
            ", DayOfMonth = " & obj.DayOfMonth.ToString & _
            ", NoEndDate = " & WC_Data.GetBooleanSQLValue(obj.NoEndDate) & _
            ", StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & _
            ", EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & _
            ", Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & _
            ", ShowSummary = " & WC_Data.GetBooleanSQLValue(obj.ShowSummary) & _
            ", CronSchedule = " & WC_Data.GetStringSQLValue("", 50) & _
            ", DataQueryID = " & obj.DataQueryID.ToString & _
            ", ReportPath = " & WC_Data.GetStringSQLValue(obj.ReportPath, 4000) & _
            ", Subject = " & WC_Data.GetStringSQLValue(obj.Subject, 150) & _
            ", TimeZoneID = " & obj.TimeZoneID.ToString & _
            ", CronSecond = " & WC_Data.GetStringSQLValue(obj.CronSecond, 50) & _
            ", CronMinute = " & WC_Data.GetStringSQLValue(obj.CronMinute, 50) & _
            ", CronHour = " & WC_Data.GetStringSQLValue(obj.CronHour, 50) & _
            ", CronDayOfMonth = " & WC_Data.GetStringSQLValue(obj.CronDayOfMonth, 50) & _
            ", CronMonth = " & WC_Data.GetStringSQLValue(obj.CronMonth, 50) & _
            ", CronDayOfWeek = " & WC_Data.GetStringSQLValue(obj.CronDayOfWeek, 50) & _
            ", CronYear = " & WC_Data.GetStringSQLValue(obj.CronYear, 50) & _
            " Where JobID = " & obj.JobID.ToString

            'This method actually updates the database table using an update statement
            Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
            ' When Save is running, its shared connection and transaction are used. Otherwise the
            ' data object opens its own connection.
            If TransactionConnection IsNot Nothing Then
                ' transaction connection and object are managed outside of this method.
                daoWC_Data.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                ' no transaction connection, data object must manage it's own connection.
                daoWC_Data.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            daoWC_Data.Dispose()

            'Report Param
            Dim daoRPV As New WC_Job_ReportParamValueManager()
            daoRPV.ConnectionString = ConnectionString
            ' Parameter values are replaced in full: every row for this JobID is deleted, then the
            ' current list is inserted again. An empty ReportParamValues list therefore removes
            ' all of the job's values. These calls run on ConnectionString, not on the
            ' transaction.
            daoRPV.DeleteForJobID(obj.JobID)
            For Each RPV In obj.ReportParamValues
                ' As in Insert, this can set the parameter flag to True but never clears it.
                If obj.UseRelativeDates Then RPV.ReportParameterValue.UseRelativeDates = True

                daoRPV.Insert(RPV)
            Next

            RescheduleJobs()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the Jobs row. Unlike DeleteFromJobID, it leaves the job's rows in
    ''' Jobs_ReportParamValues in place.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Job)
        Try
            Dim strSQL As String

            strSQL = "Delete From Jobs Where JobID = " & obj.JobID.ToString

            'This method actually deletes a record out of the Jobs table
            Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ' transaction connection and object are managed outside of this method.
                daoWC_Data.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                ' no transaction connection, data object must manage it's own connection.
                daoWC_Data.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            daoWC_Data.Dispose()

            RescheduleJobs()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Public Sub DeleteFromJobID(ByVal JobID As Integer)
        Try
            Dim strSQL As String

            ' Two statements are sent as one semicolon-separated batch, so the job and its
            ' parameter values are removed in a single call.
            strSQL = "Delete From Jobs Where JobID = " & JobID.ToString
            strSQL &= ";Delete From Jobs_ReportParamValues Where JobID = " & JobID.ToString

            'This method actually deletes a record out of the Jobs table
            Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ' transaction connection and object are managed outside of this method.
                daoWC_Data.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                ' no transaction connection, data object must manage it's own connection.
                daoWC_Data.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            daoWC_Data.Dispose()

            RescheduleJobs()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a whole collection inside one transaction opened at ReadUncommitted isolation.
    ''' Insert, Update and Delete pick up the transaction through the manager's
    ''' TransactionConnection and TransactionObject. Objects are only marked Unchanged after the
    ''' commit succeeds. On any exception, WC_SQLTransaction.RollBackTransaction receives the
    ''' transaction and the exception.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Job))
        'Start a database transaction
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        ' The connection must be open before BeginTransaction. It is opened here and released by
        ' the Dispose in Finally.
        daoWC_Data.Connection.Open()
        Dim objWC_SqlTransaction As SqlClient.SqlTransaction = daoWC_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            'Store off the data connection and transaction object on the manager to be used
            'by Insert/Update/Delete methods
            TransactionConnection = daoWC_Data.Connection
            TransactionObject = objWC_SqlTransaction

            'Iterate through each item in the collection and determine if to 
            'Insert, Update, Or Delete
            For Each obj As WC_Job In objCollection
                ' A JobID of 0 always means insert, whatever state was set before. So a new object
                ' flagged Modified or Removed is still inserted. Objects in any other state with a
                ' nonzero ID match no Case and are skipped.
                If obj.JobID = 0 Then obj.ObjectCollectionState = WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            'If methods did not throw an exception then commit the transaction
            objWC_SqlTransaction.Commit()

            'Update internal state of objects as all values are considered saved to the database
            For Each obj As WC_Job In objCollection
                ' States are reset only after Commit, so a failed save leaves each object's state
                ' as it was before the loop.
                obj.ObjectCollectionState = WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            'In the case of an error, roll back the transaction and throw the error
            'up to the calling procedure to be displayed to the user
            WC_SQLTransaction.RollBackTransaction(objWC_SqlTransaction, ex)
        Finally
            daoWC_Data.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the schedule by requesting the JobScheduler page with schedulealljobs=true. The
    ''' page address comes from the system URL manager. The HTML returned by the request is not
    ''' used.
    ''' </summary>
    Public Sub RescheduleJobs()
        Dim daoURL As New WC_SystemURLManager()

        WC_WebUtilities.GetHTMLFromURLAsWebBrowserClient(daoURL.GetWCPagesV12FolderPath & "/JobScheduler/JobScheduler.aspx?schedulealljobs=true")
    End Sub

    ''' <summary>
    ''' Returns the jobs whose IDs are in the list, in the order the reader gives them. An empty
    ''' list returns an empty collection without querying. For example, IDs 3 and 7 become an IN
    ''' clause listing those two values, and IDs with no matching row simply produce no entry.
    ''' </summary>
    Public Function GetJobsList(ByVal JobIDs As List(Of Integer)) As List(Of WC_Job)
        Dim objCollection As New List(Of WC_Job)
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        Try
            If JobIDs.Count > 0 Then
                Dim strSQL As String
                strSQL = "Select * From Jobs Where JobID in (" & ConvertListToCommaSeperatedString(JobIDs, False) & ")"
                'This is the method that will actually perform the datareader and object mapping code
                'The daoWC_Data object is the data access component used to retrieve the records from the database
                'The lstWC_Job objects are the objects that are mapped to the data record returned by the data access component 
                daoWC_Data.OpenDataReader(strSQL, CommandType.Text, Nothing)
                ' Each row is mapped and then snapshotted as the object's original values. Later
                ' changes can then be compared against what was loaded.
                Do While daoWC_Data.DataReader.Read
                    Dim obj As New WC_Job
                    'Map the values from the data access component to the object
                    MapDataReaderToObject(daoWC_Data.DataReader, obj)

                    'Set the values in the current object as the original values for that object
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    'Add to the collection
                    objCollection.Add(obj)
                Loop
                ' The reader is only closed on success. The Dispose in Finally releases the data
                ' object in every case.
                daoWC_Data.CloseDataReader()

            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            daoWC_Data.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' When no row matches, callers get a fresh WC_Job rather than Nothing. They can recognise that
    ''' case by its unset fields.
    ''' </summary>
    Public Function GetJob(ByVal JobID As Integer) As WC_Job
        Dim lstWC_Job As List(Of WC_Job)
        lstWC_Job = GetJobsList(ConvertIntegerToListOfInteger(JobID))
        If lstWC_Job.Count > 0 Then
            Return lstWC_Job.Item(0)
        End If
        Return New WC_Job
    End Function

    Public Function GetJobForReportPathAndUserNum(ByVal ReportPath As String, ByVal UserNum As Integer) As WC_Job
        Dim lstWC_Job As List(Of WC_Job)
        ' When the path is blank, GetJobIDForReportPathAndUserNum gives 0, so the lookup is for
        ' JobID 0. If that matches no row, the result is a new WC_Job.
        lstWC_Job = GetJobsList(ConvertIntegerToListOfInteger(GetJobIDForReportPathAndUserNum(ReportPath, UserNum)))
        If lstWC_Job.Count > 0 Then
            Return lstWC_Job.Item(0)
        End If
        Return New WC_Job
    End Function

    ''' <summary>
    ''' IDs of zero or below return False without running a query.
    ''' </summary>
    Public Function JobExists(ByVal JobID As Integer) As Boolean
        Dim blnReturnValue As Boolean = False
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        Try
            If JobID > 0 Then
                Dim strSQL As String
                strSQL = "Select count(*) From Jobs Where JobID = " & JobID.ToString
                'This uses the data access layer to check if a record in the Jobs table exists with the primary key
                If daoWC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing) > 0 Then
                    blnReturnValue = True
                End If
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            daoWC_Data.Dispose()
        End Try
        Return blnReturnValue
    End Function

    ''' <summary>
    ''' Returns every job, active or inactive. Nested user and parameter data is included only if
    ''' the mapping flags are on.
    ''' </summary>
    Public Function GetJobs() As List(Of WC_Job)
        Dim objCollection As New List(Of WC_Job)
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String
            strSQL = "Select * From Jobs"
            daoWC_Data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While daoWC_Data.DataReader.Read
                Dim obj As New WC_Job
                'Map the values from the data access component to the object
                MapDataReaderToObject(daoWC_Data.DataReader, obj)

                'Set the values in the current object as the original values for that object
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                'Add to the collection
                objCollection.Add(obj)
            Loop
            daoWC_Data.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            daoWC_Data.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Reads the same set of rows, those with Inactive = 0, that Insert counts against its 50-job
    ''' limit.
    ''' </summary>
    Public Function GetActiveJobs() As List(Of WC_Job)
        Dim objCollection As New List(Of WC_Job)
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String
            strSQL = "Select * From Jobs Where Inactive = 0"
            daoWC_Data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While daoWC_Data.DataReader.Read
                Dim obj As New WC_Job
                'Map the values from the data access component to the object
                MapDataReaderToObject(daoWC_Data.DataReader, obj)

                'Set the values in the current object as the original values for that object
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                'Add to the collection
                objCollection.Add(obj)
            Loop
            daoWC_Data.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            daoWC_Data.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' A blank or whitespace-only path returns False without querying. Otherwise a row must match
    ''' both UserNum and the exact ReportPath.
    ''' </summary>
    Public Function JobExistsForReportPathAndUserNum(ByVal ReportPath As String, ByVal UserNum As Integer) As Boolean
        Dim blnReturnValue As Boolean = False
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        Try
            If ReportPath.Trim <> "" Then
                Dim strSQL As String = "Select count(*) From Jobs Where UserNum = " & UserNum.ToString & " And ReportPath = " & WC_Data.GetStringSQLValue(ReportPath)
                'This uses the data access layer to check if a record in the Jobs table exists for the report path and user
                If daoWC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing) > 0 Then
                    blnReturnValue = True
                End If
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            daoWC_Data.Dispose()
        End Try
        Return blnReturnValue
    End Function

    ''' <summary>
    ''' Returns 0 for a blank path. The query has no ORDER BY, so when several jobs share a path and
    ''' user, which JobID comes back is not fixed.
    ''' </summary>
    Public Function GetJobIDForReportPathAndUserNum(ByVal ReportPath As String, ByVal UserNum As Integer) As Integer
        Dim ReturnValue As Integer = 0
        Dim daoWC_Data As WC_Data = InitializeDataAccessLayer()
        Try
            If ReportPath.Trim <> "" Then
                Dim strSQL As String = "Select top 1 JobID From Jobs Where UserNum = " & UserNum.ToString & " And ReportPath = " & WC_Data.GetStringSQLValue(ReportPath)
                'This uses the data access layer to get the JobID of the record for the report path and user
                ReturnValue = CInt(daoWC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing))

            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            daoWC_Data.Dispose()
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Specifically maps a SQL data reader to an object. The datareader is already
    ''' pointing at a valid record.
    ''' </summary>
    ''' <param name="DataReader">A data reader containing a record from the Jobs table</param>
    ''' <param name="obj">The Job object that will be populated with the data reader's contents</param>
    Public Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As WC_Job)
        If WC_Data.DataReaderHasColumn("JobID", DataReader) = True Then obj.JobID = CInt(WC_Data.GetDataReaderItemValue("JobID", DataReader))
        If WC_Data.DataReaderHasColumn("UserNum", DataReader) = True Then obj.UserNum = CInt(WC_Data.GetDataReaderItemValue("UserNum", DataReader))
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.Title = CStr(WC_Data.GetDataReaderItemValue("Title", DataReader))
        If WC_Data.DataReaderHasColumn("Description", DataReader) = True Then obj.Description = CStr(WC_Data.GetDataReaderItemValue("Description", DataReader))
        If WC_Data.DataReaderHasColumn("JobType", DataReader) = True Then obj.JobType = CStr(WC_Data.GetDataReaderItemValue("JobType", DataReader))
        If WC_Data.DataReaderHasColumn("DeliveryType", DataReader) = True Then obj.DeliveryType = CStr(WC_Data.GetDataReaderItemValue("DeliveryType", DataReader))
        If WC_Data.DataReaderHasColumn("DisplayType", DataReader) = True Then obj.DisplayType = CStr(WC_Data.GetDataReaderItemValue("DisplayType", DataReader))
        If WC_Data.DataReaderHasColumn("SQL", DataReader) = True Then obj.SQL = CStr(WC_Data.GetDataReaderItemValue("SQL", DataReader))
        If WC_Data.DataReaderHasColumn("ValidateSQL", DataReader) = True Then obj.ValidateSQL = CBool(WC_Data.GetDataReaderItemValue("ValidateSQL", DataReader))
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then obj.Email = CStr(WC_Data.GetDataReaderItemValue("Email", DataReader))
        If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then obj.URL = CStr(WC_Data.GetDataReaderItemValue("URL", DataReader))
        If WC_Data.DataReaderHasColumn("Frequency", DataReader) = True Then obj.Frequency = CStr(WC_Data.GetDataReaderItemValue("Frequency", DataReader))
        If WC_Data.DataReaderHasColumn("DayOfWeek", DataReader) = True Then obj.DayOfWeek = CInt(WC_Data.GetDataReaderItemValue("DayOfWeek", DataReader))
        If WC_Data.DataReaderHasColumn("DayOfMonth", DataReader) = True Then obj.DayOfMonth = CInt(WC_Data.GetDataReaderItemValue("DayOfMonth", DataReader))
        If WC_Data.DataReaderHasColumn("NoEndDate", DataReader) = True Then obj.NoEndDate = CBool(WC_Data.GetDataReaderItemValue("NoEndDate", DataReader))
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then obj.StartDate = CDate(WC_Data.GetDataReaderItemValue("StartDate", DataReader))
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then obj.EndDate = CDate(WC_Data.GetDataReaderItemValue("EndDate", DataReader))
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then obj.Inactive = CBool(WC_Data.GetDataReaderItemValue("Inactive", DataReader))
        If WC_Data.DataReaderHasColumn("ShowSummary", DataReader) = True Then obj.ShowSummary = CBool(WC_Data.GetDataReaderItemValue("ShowSummary", DataReader))
        If WC_Data.DataReaderHasColumn("CronSchedule", DataReader) = True Then obj.CronSchedule = CStr(WC_Data.GetDataReaderItemValue("CronSchedule", DataReader))
        If WC_Data.DataReaderHasColumn("DataQueryID", DataReader) = True Then obj.DataQueryID = CInt(WC_Data.GetDataReaderItemValue("DataQueryID", DataReader))
        If WC_Data.DataReaderHasColumn("ReportPath", DataReader) = True Then obj.ReportPath = CStr(WC_Data.GetDataReaderItemValue("ReportPath", DataReader))
        If WC_Data.DataReaderHasColumn("Subject", DataReader) = True Then obj.Subject = CStr(WC_Data.GetDataReaderItemValue("Subject", DataReader))
        If WC_Data.DataReaderHasColumn("TimeZoneID", DataReader) = True Then obj.TimeZoneID = CInt(WC_Data.GetDataReaderItemValue("TimeZoneID", DataReader))
        If WC_Data.DataReaderHasColumn("CronSecond", DataReader) = True Then obj.CronSecond = CStr(WC_Data.GetDataReaderItemValue("CronSecond", DataReader))
        If WC_Data.DataReaderHasColumn("CronMinute", DataReader) = True Then obj.CronMinute = CStr(WC_Data.GetDataReaderItemValue("CronMinute", DataReader))
        If WC_Data.DataReaderHasColumn("CronHour", DataReader) = True Then obj.CronHour = CStr(WC_Data.GetDataReaderItemValue("CronHour", DataReader))
        If WC_Data.DataReaderHasColumn("CronDayOfMonth", DataReader) = True Then obj.CronDayOfMonth = CStr(WC_Data.GetDataReaderItemValue("CronDayOfMonth", DataReader))
        If WC_Data.DataReaderHasColumn("CronMonth", DataReader) = True Then obj.CronMonth = CStr(WC_Data.GetDataReaderItemValue("CronMonth", DataReader))
        If WC_Data.DataReaderHasColumn("CronDayOfWeek", DataReader) = True Then obj.CronDayOfWeek = CStr(WC_Data.GetDataReaderItemValue("CronDayOfWeek", DataReader))
        If WC_Data.DataReaderHasColumn("CronYear", DataReader) = True Then obj.CronYear = CStr(WC_Data.GetDataReaderItemValue("CronYear", DataReader))

        ' A stored TimeZoneID of zero or below is replaced with the time zone manager's default.
        ' For example, a row saved with 0 is read back with that default.
        If obj.TimeZoneID <= 0 Then
            Dim daoTimeZone As New WC_TimeZoneManager()
            obj.TimeZoneID = CInt(daoTimeZone.DefaultTimeZoneID)
        End If

        ' A job that points to a data query but has no SQL of its own takes its SQL from that
        ' query. This applies when DataQueryID is positive and SQL is empty after trimming.
        If obj.DataQueryID > 0 And obj.SQL.Trim = "" Then
            Dim daoDataQuery As New WC_DataQueryManager
            daoDataQuery.ConnectionString = ConnectionString
            obj.SQL = daoDataQuery.GetDataQuery(obj.DataQueryID).SQL
        End If

        'Auto Map closely given master table manager and structure
        If IncludeUserInDataMapping = True Then
            ' A UserNum of 0 or below leaves User as it is, even when the flag is on.
            If obj.UserNum > 0 Then
                Dim daoWC_UserManager As New WC_UserManager
                daoWC_UserManager.ConnectionString = ConnectionString
                obj.User = daoWC_UserManager.GetUser(obj.UserNum)
            End If
        End If

        'Auto Map closely given master table manager and structure
        If IncludeReportParamValuesInDataMapping = True Then
            Dim daoRPV As New WC_Job_ReportParamValueManager
            daoRPV.ConnectionString = ConnectionString
            ' This replaces any list already on obj with the rows stored for its JobID.
            obj.ReportParamValues = daoRPV.GetJobs_ReportParamValuesForJobID(obj.JobID)

            ' The loop stops at the first value that uses relative dates. The job flag is only
            ' ever set to True here, never reset.
            For Each item In obj.ReportParamValues
                If item.ReportParameterValue.UseRelativeDates = True Then
                    obj.UseRelativeDates = True
                    Exit For
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' The two job type identifiers offered, returned as a new list on each call.
    ''' </summary>
    Public Function GetJobTypes() As List(Of String)
        Dim lstReturnValue = New List(Of String)
        lstReturnValue.Add("dataquerytabular")
        lstReturnValue.Add("webpageemail")
        Return lstReturnValue
    End Function

    ''' <summary>
    ''' Each option's display name and stored value are the same word.
    ''' GetClientFacingJobCronSchedule compares Frequency in lower case, so any letter case is
    ''' accepted.
    ''' </summary>
    Public Function GetClientFacingJobFrequencyCronList() As List(Of WC_NameValue)
        Dim lstReturnValue = New List(Of WC_NameValue)
        lstReturnValue.Add(New WC_NameValue("Daily", "Daily"))
        lstReturnValue.Add(New WC_NameValue("Weekly", "Weekly"))
        lstReturnValue.Add(New WC_NameValue("Monthly", "Monthly"))
        lstReturnValue.Add(New WC_NameValue("Hourly", "Hourly"))
        Return lstReturnValue
    End Function

    ''' <summary>
    ''' Numbers days with Monday as 1 and Sunday as 7, matching
    ''' GetClientFacingDayOfWeekCronStringFromNumber, so 3 becomes WED.
    ''' GetClientFacingCronDayOfWeeks numbers days from Sunday instead, so the same number means a
    ''' different day in the two lists.
    ''' </summary>
    Public Function GetClientFacingJobDayOfWeekCronList() As List(Of WC_NameValue)
        Dim lstReturnValue = New List(Of WC_NameValue)
        lstReturnValue.Add(New WC_NameValue("Monday", 1))
        lstReturnValue.Add(New WC_NameValue("Tuesday", 2))
        lstReturnValue.Add(New WC_NameValue("Wednesday", 3))
        lstReturnValue.Add(New WC_NameValue("Thursday", 4))
        lstReturnValue.Add(New WC_NameValue("Friday", 5))
        lstReturnValue.Add(New WC_NameValue("Saturday", 6))
        lstReturnValue.Add(New WC_NameValue("Sunday", 7))
        Return lstReturnValue
    End Function

    ''' <summary>
    ''' Offers days 1 to 31, each with its own number as both display text and value. No month
    ''' length is checked.
    ''' </summary>
    Public Function GetClientFacingJobDayOfMonthCronList() As List(Of WC_NameValue)
        Dim lstReturnValue = New List(Of WC_NameValue)
        For intCount As Integer = 1 To 31
            lstReturnValue.Add(New WC_NameValue(CStr(intCount), intCount))
        Next
        Return lstReturnValue
    End Function

    ''' <summary>
    ''' Turns a Monday-based day number into the three-letter cron day name. Any number outside 1 to
    ''' 7, such as 0 or 8, falls back to MON.
    ''' </summary>
    Public Function GetClientFacingDayOfWeekCronStringFromNumber(ByVal DayOfWeek As Integer) As String
        Dim strDayOfWeek = ""
        Select Case DayOfWeek
            Case 1
                strDayOfWeek = "MON"
            Case 2
                strDayOfWeek = "TUE"
            Case 3
                strDayOfWeek = "WED"
            Case 4
                strDayOfWeek = "THU"
            Case 5
                strDayOfWeek = "FRI"
            Case 6
                strDayOfWeek = "SAT"
            Case 7
                strDayOfWeek = "SUN"
            Case Else
                strDayOfWeek = "MON"
        End Select
        Return strDayOfWeek
    End Function

    Public Function GetClientFacingJobCronSchedule(ByVal Job As WC_Job) As String
        Dim strCronSchedule = ""

        ' Frequency is trimmed and compared in lower case to produce a seven-field string in the
        ' order seconds, minutes, hours, day of month, month, day of week, year. Weekly with
        ' DayOfWeek 3 gives "0 0 5 ? * WED *". Monthly with DayOfMonth 15 gives "0 0 12 15 1/1 ?
        ' *". Hourly gives "0 0 0/1 1/1 * ? *". Any other value, including "Daily" and empty,
        ' gives "0 0 5 1/1 * ? *". In each string, one of the two day fields is "?".
        If Job.Frequency.ToLower.Trim = "weekly" Then
            'all 5 am
            'day of the week every week of every month
            'every day of the week
            'every hour of every year
            strCronSchedule = "0 0 5 ? * " & GetClientFacingDayOfWeekCronStringFromNumber(Job.DayOfWeek) & " *"
        ElseIf Job.Frequency.ToLower.Trim = "monthly" Then
            'all 12 pm
            'day of the month every month
            'every day
            'every hour of every year
            strCronSchedule = "0 0 12 " & Job.DayOfMonth.ToString.ToUpper.Trim & " 1/1 ? *"
        ElseIf Job.Frequency.ToLower.Trim = "hourly" Then
            'every hour
            'every day
            'every day of the week
            'every hour of every year
            strCronSchedule = "0 0 0/1 1/1 * ? *"
        Else
            'all 5 am
            'every day
            'every day
            'every day of the week
            'every hour of every year
            strCronSchedule = "0 0 5 1/1 * ? *"
        End If

        ' A string that the job scheduler's validator rejects raises an exception that quotes the
        ' string, instead of being returned.
        If WC_JobSchedulerManager.IsValidCronSchedule(strCronSchedule) = False Then
            Throw (New Exception("The Cron Schedule " & strCronSchedule & " is not valid."))
        End If

        Return strCronSchedule
    End Function

    ''' <summary>
    ''' Pairs each display label with the code stored in DisplayType. The codes are the same ones
    ''' returned by GetClientFacingDisplayTypeCSV, PDF, HTML and All.
    ''' </summary>
    Public Function GetClientFacingJobDisplayTypes() As List(Of WC_NameValue)
        Dim lstReturnValue = New List(Of WC_NameValue)
        lstReturnValue.Add(New WC_NameValue("Excel/CSV File", "CSV"))
        lstReturnValue.Add(New WC_NameValue("PDF File", "PDF"))
        lstReturnValue.Add(New WC_NameValue("Email Body HTML", "HTML"))
        lstReturnValue.Add(New WC_NameValue("All", "All"))
        Return lstReturnValue
    End Function

    ''' <summary>
    ''' Matching ignores case and surrounding spaces, so " Pdf " gives "PDF". Any unrecognised or
    ''' empty value falls back to "CSV", for example "xls" gives "CSV".
    ''' </summary>
    Public Function GetClientFacingDisplayType(ByVal Job As WC_Job) As String
        Dim strClientFacingDisplayType As String = Job.DisplayType.ToLower.Trim

        Select Case strClientFacingDisplayType
            Case "csv"
                Return "CSV"
            Case "pdf"
                Return "PDF"
            Case "html"
                Return "HTML"
            Case "all"
                Return "All"
            Case Else
                Return "CSV"
        End Select
    End Function

    ''' <summary>
    ''' Because GetClientFacingDisplayType falls back to CSV, a job with an unknown or empty
    ''' DisplayType also counts as CSV here.
    ''' </summary>
    Public Function IsClientFacingCSVDisplayType(ByVal Job As WC_Job) As Boolean
        If GetClientFacingDisplayType(Job).ToLower.Trim = "csv" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Fixed display type codes. GetDefaultDisplayType uses the CSV one.
    ''' </summary>
    Public Function GetClientFacingDisplayTypeCSV() As String
        Return "CSV"
    End Function
    Public Function GetClientFacingDisplayTypePDF() As String
        Return "PDF"
    End Function
    Public Function GetClientFacingDisplayTypeHTML() As String
        Return "HTML"
    End Function
    Public Function GetClientFacingDisplayTypeAll() As String
        Return "All"
    End Function

    ''' <summary>
    ''' Like the CSV test, but it has no fallback: only a DisplayType that normalises to "pdf"
    ''' returns True. The HTML and All tests below follow the same pattern.
    ''' </summary>
    Public Function IsClientFacingPDFDisplayType(ByVal Job As WC_Job) As Boolean
        If GetClientFacingDisplayType(Job).ToLower.Trim = "pdf" Then
            Return True
        End If
        Return False
    End Function

    Public Function IsClientFacingHTMLDisplayType(ByVal Job As WC_Job) As Boolean
        If GetClientFacingDisplayType(Job).ToLower.Trim = "html" Then
            Return True
        End If
        Return False
    End Function

    Public Function IsClientFacingAllDisplayType(ByVal Job As WC_Job) As Boolean
        If GetClientFacingDisplayType(Job).ToLower.Trim = "all" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The default CronSchedule is empty. Insert and Update write that column as empty anyway.
    ''' </summary>
    Public Function GetDefaultCronSchedule() As String
        Return ""
    End Function

    Public Function GetDefaultDisplayType() As String
        Return GetClientFacingDisplayTypeCSV()
    End Function

    'The first field, known as the "Seconds" field, can be any value from 0 to 59.
    Public Function GetDefaultCronSecond() As String
        ' Taken together, the seven defaults are 0, 0, 5, 1, *, ?, *. That means second 0, minute
        ' 0, hour 5, day 1 of the month, any month, no day of week, and any year: 05:00:00 on the
        ' first of every month.
        Return "0"
    End Function

    'The second field, known as the "Minutes" field, can be any value from 0 to 59.
    Public Function GetDefaultCronMinute() As String
        Return "0"
    End Function

    'The third field, known as the "HourofDay" field, can be any value from 0 to 23.
    Public Function GetDefaultCronHour() As String
        Return "5"
    End Function

    'The fourth field, known as the "DayofMonth" field, can be any value from 1 to 31.
    Public Function GetDefaultCronDayOfMonth() As String
        Return "1"
    End Function

    'The fifth field, known as the "Month" field, can be any value from 1 to 12. You can also use the first three letters of the month name
    'too (e.g. JAN ,FEB ,MAR, APR ,MAY, JUN ,JUL ,AUG, SEP, OCT, NOV ,DEC).
    Public Function GetDefaultCronMonth() As String
        Return "*"
    End Function

    'The calendar unit "DayofWeek" can be any value from 1 to 7 (Where 1=Sunday, 2=Monday etc). You can also use the first three letters (SUN, 
    'MON, TUE, WED, THU, FRI, SAT).
    Public Function GetDefaultCronDayOfWeek() As String
        Return "?"
    End Function

    'The last field, known as the year, can be blank or a number between 1970 and 2099.
    Public Function GetDefaultCronYear() As String
        Return "*"
    End Function

    ''' <summary>
    ''' Splits a schedule into the seven cron fields by position. A blank string returns a fresh
    ''' WC_CronSchedule. Fewer than seven parts leave the later fields at their defaults, and parts
    ''' after the seventh are ignored. Splitting is on single spaces, so a double space produces an
    ''' empty part: "0  0 5" gives Seconds "0", Minutes "" and Hours "0".
    ''' </summary>
    Public Function ParseCronSchedule(ByVal CronSchedule As String) As WC_CronSchedule
        Dim obj As New WC_CronSchedule
        If CronSchedule.Trim <> "" Then
            Dim lstCronParts As List(Of String)
            lstCronParts = CronSchedule.Trim.Split(" ".ToCharArray).ToList

            If lstCronParts.Count > 0 Then
                If lstCronParts.Count >= 1 Then obj.Seconds = lstCronParts(0)
                If lstCronParts.Count >= 2 Then obj.Minutes = lstCronParts(1)
                If lstCronParts.Count >= 3 Then obj.Hours = lstCronParts(2)
                If lstCronParts.Count >= 4 Then obj.DayofMonth = lstCronParts(3)
                If lstCronParts.Count >= 5 Then obj.Month = lstCronParts(4)
                If lstCronParts.Count >= 6 Then obj.DayofWeek = lstCronParts(5)
                If lstCronParts.Count >= 7 Then obj.Year = lstCronParts(6)
            End If
        End If
        Return obj
    End Function

    ''' <summary>
    ''' The lists are added in cron field order, so index 0 holds seconds and index 6 holds years,
    ''' the same positions ParseCronSchedule uses.
    ''' </summary>
    Public Function GetAllClientFacingCronPartOptions() As List(Of List(Of WC_NameValue))
        Dim lstReturnvalue As New List(Of List(Of WC_NameValue))
        lstReturnvalue.Add(GetClientFacingCronSeconds())
        lstReturnvalue.Add(GetClientFacingCronMinutes())
        lstReturnvalue.Add(GetClientFacingCronHours())
        lstReturnvalue.Add(GetClientFacingCronDayOfMonths())
        lstReturnvalue.Add(GetClientFacingCronMonths())
        lstReturnvalue.Add(GetClientFacingCronDayOfWeeks())
        lstReturnvalue.Add(GetClientFacingCronYears())
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronSeconds() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        ' Each cron option list starts with an "Any" entry whose value is "*", followed by the
        ' numeric choices.
        lstReturnvalue.Add(New WC_NameValue("Any", "*"))
        For intCount As Integer = 0 To 59
            lstReturnvalue.Add(New WC_NameValue(intCount.ToString, intCount))
        Next
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronMinutes() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        lstReturnvalue.Add(New WC_NameValue("Any", "*"))
        For intCount As Integer = 0 To 59
            Dim strIntCount As String = intCount.ToString
            ' Only the label is padded to two digits, so minute 5 shows as "05" while its value
            ' stays 5.
            If strIntCount.Length = 1 Then strIntCount = "0" & strIntCount
            lstReturnvalue.Add(New WC_NameValue(strIntCount, intCount))
        Next
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronHours() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        lstReturnvalue.Add(New WC_NameValue("Any", "*"))
        For intCount As Integer = 0 To 23
            Dim strIntCount As String = intCount.ToString
            ' Labels use a 12-hour clock while values stay 0 to 23: 0 is "12 Midnight", 9 is "9
            ' AM", 12 is "12 Noon" and 17 is "5 PM".
            If intCount = 0 Then
                strIntCount = "12 Midnight"
            ElseIf intCount < 12 Then
                strIntCount = intCount.ToString & " AM"
            ElseIf intCount = 12 Then
                strIntCount = intCount.ToString & " Noon"
            ElseIf intCount > 12 Then
                strIntCount = (intCount - 12).ToString & " PM"
            End If
            lstReturnvalue.Add(New WC_NameValue(strIntCount, intCount))
        Next
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronDayOfMonths() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        ' The day-of-month list puts "?" before "*". "?" leaves the field unspecified, as the
        ' built strings do when a day of the week is chosen.
        lstReturnvalue.Add(New WC_NameValue("Not Specified", "?"))
        lstReturnvalue.Add(New WC_NameValue("Any", "*"))
        For intCount As Integer = 1 To 31
            lstReturnvalue.Add(New WC_NameValue(intCount.ToString, intCount))
        Next
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronMonths() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        lstReturnvalue.Add(New WC_NameValue("Any", "*"))
        For intCount As Integer = 1 To 12
            ' Labels are the abbreviated month names that MonthName returns for the current
            ' culture. Values are 1 to 12.
            lstReturnvalue.Add(New WC_NameValue(MonthName(intCount, True), intCount))
        Next
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronDayOfWeeks() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        lstReturnvalue.Add(New WC_NameValue("Not Specified", "?"))
        lstReturnvalue.Add(New WC_NameValue("Any", "*"))
        For intCount As Integer = 1 To 7
            ' WeekdayName is called with Sunday as the first day, so value 1 is labelled with
            ' Sunday's short name and 7 with Saturday's.
            lstReturnvalue.Add(New WC_NameValue(WeekdayName(intCount, True, FirstDayOfWeek.Sunday), intCount))
        Next
        Return lstReturnvalue
    End Function

    Public Function GetClientFacingCronYears() As List(Of WC_NameValue)
        Dim lstReturnvalue As New List(Of WC_NameValue)
        ' The year list labels the "*" entry "All" rather than "Any", and then offers a fixed span
        ' of years.
        lstReturnvalue.Add(New WC_NameValue("All", "*"))
        'Years Range From 1970 To 2099
        For intCount As Integer = 2014 To 2030
            lstReturnvalue.Add(New WC_NameValue(intCount.ToString, intCount))
        Next
        Return lstReturnvalue
    End Function

End Class
