' Stores, changes, removes and reads attendee rows of the EventAttendeesHT table, building SQL
' text from an object's properties and running it through WC_Data. Insert, Update and Delete each
' take an optional connection and transaction. Save opens one connection and transaction, routes
' each object of a list to one of those three by its ObjectCollectionState, commits once, and then
' marks every object Unchanged. Reading by sign-up runs GetEventAttendeeHTIDs for the keys, then
' GetEventAttendeesHTList, which fills each object through MapDataReaderToObject.
' CreateSignUpAttendeeRecordFromHT copies one of these rows into a WC_EventAttendee and inserts it
' through WC_EventAttendeeManager within the caller's transaction.
Imports WelviNo

''' <summary>
''' The class holds no fields, so every method creates its own WC_Data, and calls share nothing
''' except the connection and transaction a caller passes in.
''' </summary>
Public Class WC_EventAttendeesHTManager

    ''' <summary>
    ''' DateCreated, DateChanged and ChangedBy are stamped on obj before the SQL is built, so the
    ''' row and the object hold the same values afterwards, and a caller's own values for these
    ''' three are replaced.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_EventAttendeesHT, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            Dim strSql As String
            Dim objWC_Data As WC_Data
            ' Numeric IDs are appended unquoted through ToString, while strings, the Attended flag
            ' and the two dates go through the WC_Data formatting helpers. The column list and the
            ' value list must stay in the same order, 29 entries each. AttendeeID is not among
            ' them, because its value comes back from ExecuteInsertCommand.
            strSql = "Insert Into EventAttendeesHT(EventSignUpID, ProfileID, EventID, Prefix, FName, MI, LName, Suffix, Title, Email, Phone, Address1, Address2, City, State, Zip, ZipExt, Attended, Custom1, Custom2, Custom3, Custom4, Custom5, Notes, DateCreated, DateChanged, ChangedBy, OrgName, SurveyResponseID)VALUES(" + obj.EventSignUpID.ToString + ", " + obj.ProfileID.ToString + ", " + obj.EventID.ToString + ", " + WC_Data.GetStringSQLValue(obj.Prefix) + ", " + WC_Data.GetStringSQLValue(obj.FName) + ", " + WC_Data.GetStringSQLValue(obj.MI) + ", " + WC_Data.GetStringSQLValue(obj.LName) + ", " + WC_Data.GetStringSQLValue(obj.Suffix) + ", " + WC_Data.GetStringSQLValue(obj.Title) + ", " + WC_Data.GetStringSQLValue(obj.Email) + ", " + WC_Data.GetStringSQLValue(obj.Phone) + ", " + WC_Data.GetStringSQLValue(obj.Address1) + ", " + WC_Data.GetStringSQLValue(obj.Address2) + ", " + WC_Data.GetStringSQLValue(obj.City) + ", " + WC_Data.GetStringSQLValue(obj.State) + ", " + WC_Data.GetStringSQLValue(obj.Zip) + ", " + WC_Data.GetStringSQLValue(obj.ZipExt) + ", " + WC_Data.GetBooleanSQLValue(obj.Attended) + ", " + WC_Data.GetStringSQLValue(obj.Custom1) + ", " + WC_Data.GetStringSQLValue(obj.Custom2) + ", " + WC_Data.GetStringSQLValue(obj.Custom3) + ", " + WC_Data.GetStringSQLValue(obj.Custom4) + ", " + WC_Data.GetStringSQLValue(obj.Custom5) + ", " + WC_Data.GetStringSQLValue(obj.Notes) + ", " + WC_Data.GetDateSQLValueWithTime(obj.DateCreated) + ", " + WC_Data.GetDateSQLValueWithTime(obj.DateChanged) + ", " + WC_Data.GetStringSQLValue(obj.ChangedBy) + ", " + WC_Data.GetStringSQLValue(obj.OrgName) + ", " + obj.SurveyResponseID.ToString + ")"
            objWC_Data = New WC_Data("")
            'Return the Inserted ID of this record to the calling process.  
            If Not TransactionConnection Is Nothing Then
                ' When the caller supplies a connection, the statement runs on it and on the given
                ' transaction, which is how Save and other batch callers keep the insert inside
                ' their unit of work; the returned key replaces obj.AttendeeID.
                obj.AttendeeID = objWC_Data.ExecuteInsertCommand(strSql, TransactionConnection, TransactionObject)
            Else
                ' With no connection supplied, Nothing is passed for both arguments and the
                ' command runs outside any caller transaction.
                obj.AttendeeID = objWC_Data.ExecuteInsertCommand(strSql, Nothing, Nothing)
            End If
            objWC_Data.Dispose()
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Only DateChanged and ChangedBy are restamped; DateCreated is written back from whatever obj
    ''' already holds, so an object that was not loaded from the table carries its own DateCreated
    ''' value into the row.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_EventAttendeesHT, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            Dim strSql As String
            Dim objWC_Data As WC_Data
            ' Every stored column except AttendeeID is set, and the key is used only in the Where
            ' clause. An object whose AttendeeID is still 0 therefore targets the row with key 0.
            strSql = "Update EventAttendeesHT Set EventSignUpID = " + obj.EventSignUpID.ToString + ", ProfileID = " + obj.ProfileID.ToString + ", EventID = " + obj.EventID.ToString + ", Prefix = " + WC_Data.GetStringSQLValue(obj.Prefix) + ", FName = " + WC_Data.GetStringSQLValue(obj.FName) + ", MI = " + WC_Data.GetStringSQLValue(obj.MI) + ", LName = " + WC_Data.GetStringSQLValue(obj.LName) + ", Suffix = " + WC_Data.GetStringSQLValue(obj.Suffix) + ", Title = " + WC_Data.GetStringSQLValue(obj.Title) + ", Email = " + WC_Data.GetStringSQLValue(obj.Email) + ", Phone = " + WC_Data.GetStringSQLValue(obj.Phone) + ", Address1 = " + WC_Data.GetStringSQLValue(obj.Address1) + ", Address2 = " + WC_Data.GetStringSQLValue(obj.Address2) + ", City = " + WC_Data.GetStringSQLValue(obj.City) + ", State = " + WC_Data.GetStringSQLValue(obj.State) + ", Zip = " + WC_Data.GetStringSQLValue(obj.Zip) + ", ZipExt = " + WC_Data.GetStringSQLValue(obj.ZipExt) + ", Attended = " + WC_Data.GetBooleanSQLValue(obj.Attended) + ", Custom1 = " + WC_Data.GetStringSQLValue(obj.Custom1) + ", Custom2 = " + WC_Data.GetStringSQLValue(obj.Custom2) + ", Custom3 = " + WC_Data.GetStringSQLValue(obj.Custom3) + ", Custom4 = " + WC_Data.GetStringSQLValue(obj.Custom4) + ", Custom5 = " + WC_Data.GetStringSQLValue(obj.Custom5) + ", Notes = " + WC_Data.GetStringSQLValue(obj.Notes) + ", DateCreated = " + WC_Data.GetDateSQLValueWithTime(obj.DateCreated) + ", DateChanged = " + WC_Data.GetDateSQLValueWithTime(obj.DateChanged) + ", ChangedBy = " + WC_Data.GetStringSQLValue(obj.ChangedBy) + ", OrgName = " + WC_Data.GetStringSQLValue(obj.OrgName) + ", SurveyResponseID = " + obj.SurveyResponseID.ToString + " Where AttendeeID = " + obj.AttendeeID.ToString
            objWC_Data = New WC_Data("")
            ' As in Insert, a supplied connection joins the statement to the caller's transaction;
            ' otherwise both arguments are Nothing.
            If Not TransactionConnection Is Nothing Then
                objWC_Data.ExecuteUpdateCommand(strSql, TransactionConnection, TransactionObject)
            Else
                objWC_Data.ExecuteUpdateCommand(strSql, Nothing, Nothing)
            End If
            objWC_Data.Dispose()
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Only obj.AttendeeID is read, so an object with just that property filled is enough to remove
    ''' its row.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_EventAttendeesHT, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String
            Dim objWC_Data As WC_Data
            ' For an AttendeeID of 17 the text becomes "Delete From EventAttendeesHT Where
            ' AttendeeID = 17".
            strSQL = "Delete From EventAttendeesHT Where AttendeeID = " + obj.AttendeeID.ToString
            objWC_Data = New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objWC_Data.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objWC_Data.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objWC_Data.Dispose()
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole list as one transaction on a single connection that this method owns and
    ''' disposes. Objects in the Unchanged state are passed over.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_EventAttendeesHT))
        Dim objWC_Data As WC_Data
        Dim objTransaction As SqlClient.SqlTransaction
        objWC_Data = New WC_Data("")
        ' The connection is opened explicitly because SqlConnection.BeginTransaction needs an open
        ' connection, and the same open connection is passed to every Insert, Update and Delete in
        ' the loop.
        objWC_Data.Connection.Open()
        ' The transaction uses ReadUncommitted isolation; every command in the loop runs under
        ' this one transaction object.
        objTransaction = objWC_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each Obj As WC_EventAttendeesHT In objCollection
                'This is a special case where the underlying object did not perform a GetChanges
                'call to figure out if it is New, Updated or Deleted. When New object records are
                'added to the collection and they are .ToBeDeleted the ObjectCollectionState will have
                'a value of ToBeDeleted. This code will properly set the ObjectCollectionState to New
                'and will therefore not issue a Delete command for data that was Added to the collection and
                'Deleted before the GetChanges was performed.
                If Obj.AttendeeID = 0 Then
                    ' Any object with AttendeeID 0 is inserted, whatever state it carried,
                    ' including Removed or Unchanged. For example, A with ID 0 and Removed is
                    ' inserted, B with ID 12 and Modified is updated, and C with ID 20 and
                    ' Unchanged is skipped.
                    Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' A state that matches none of the three cases, such as Unchanged, sends no
                ' command for that object.
                Select Case Obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(Obj, objWC_Data.Connection, objTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(Obj, objWC_Data.Connection, objTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(Obj, objWC_Data.Connection, objTransaction)
                End Select
            Next
            ' The commit comes only after every object has been sent, so a failure on any item
            ' leaves the earlier statements of the batch uncommitted.
            objTransaction.Commit()
            ' States are reset only after a successful commit. If the batch fails, each object
            ' keeps its Added, Modified or Removed state, and a later Save sends it again.
            For Each Obj As WC_EventAttendeesHT In objCollection
                Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch Ex As Exception
            ' The exception goes to WC_SQLTransaction.RollBackTransaction together with the
            ' transaction instead of being rethrown here.
            WC_SQLTransaction.RollBackTransaction(objTransaction, Ex)
        Finally
            ' Disposal sits in Finally, so the connection opened above is released whether the
            ' batch commits or fails.
            objWC_Data.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Builds a WC_EventAttendee from an attendee row. Most fields are copied across, but
    ''' EventSignUpID comes from the intEventSignUpID argument, the five custom fields are set to
    ''' empty strings, and ChangedBy and both dates are taken fresh from the current user and clock.
    ''' </summary>
    Public Function CreateSignUpAttendeeRecordFromHT(ByVal objEventAttendeeHT As WC_EventAttendeesHT, ByVal intEventSignUpID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim objAttendee As BelreNo.WC_EventAttendeeManager = New BelreNo.WC_EventAttendeeManager
        Dim intAttendeeID As Object
        Dim objWC_EventAttendee As WelviNo.WC_EventAttendee = New WelviNo.WC_EventAttendee

        objWC_EventAttendee.Address1 = objEventAttendeeHT.Address1
        objWC_EventAttendee.Address2 = objEventAttendeeHT.Address2
        objWC_EventAttendee.Attended = objEventAttendeeHT.Attended
        objWC_EventAttendee.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        objWC_EventAttendee.City = objEventAttendeeHT.City
        objWC_EventAttendee.Custom1 = ""
        objWC_EventAttendee.Custom2 = ""
        objWC_EventAttendee.Custom3 = ""
        objWC_EventAttendee.Custom4 = ""
        objWC_EventAttendee.Custom5 = ""
        objWC_EventAttendee.DateChanged = DateTime.Now
        objWC_EventAttendee.DateCreated = DateTime.Now
        objWC_EventAttendee.Email = objEventAttendeeHT.Email
        objWC_EventAttendee.EventID = objEventAttendeeHT.EventID
        objWC_EventAttendee.EventSignUpID = intEventSignUpID
        objWC_EventAttendee.FName = objEventAttendeeHT.FName
        objWC_EventAttendee.LName = objEventAttendeeHT.LName
        objWC_EventAttendee.MI = objEventAttendeeHT.MI
        objWC_EventAttendee.Notes = objEventAttendeeHT.Notes
        objWC_EventAttendee.OrgName = objEventAttendeeHT.OrgName
        objWC_EventAttendee.Phone = objEventAttendeeHT.Phone
        objWC_EventAttendee.Prefix = objEventAttendeeHT.Prefix
        objWC_EventAttendee.ProfileID = objEventAttendeeHT.ProfileID
        objWC_EventAttendee.State = objEventAttendeeHT.State
        objWC_EventAttendee.Suffix = objEventAttendeeHT.Suffix
        objWC_EventAttendee.SurveyResponseID = objEventAttendeeHT.SurveyResponseID
        objWC_EventAttendee.Title = objEventAttendeeHT.Title
        objWC_EventAttendee.Zip = objEventAttendeeHT.Zip
        objWC_EventAttendee.ZipExt = objEventAttendeeHT.ZipExt

        ' Passing the caller's connection and transaction lets the new attendee record commit or
        ' roll back together with the caller's other work.
        objAttendee.Insert(objWC_EventAttendee, TransactionConnection, TransactionObject)

        Return intAttendeeID
    End Function

    ''' <summary>
    ''' Two steps: collect the keys for the sign-up, then load the full rows for those keys.
    ''' </summary>
    Public Function GetEventAttendeesHTListFromSignUpID(ByVal intEventSignUpID As Integer) As List(Of WC_EventAttendeesHT)
        Dim lstEventAttendeeHTIDs As List(Of Integer)
        Dim lstEventAttendeesHT As List(Of WC_EventAttendeesHT)
        lstEventAttendeeHTIDs = New List(Of Integer)
        lstEventAttendeesHT = New List(Of WC_EventAttendeesHT)

        ' Any exception from either step is caught and dropped, so the list created above is
        ' returned, and an empty result can mean either no attendees or a failed query.
        Try
            lstEventAttendeeHTIDs = GetEventAttendeeHTIDs(intEventSignUpID)
            lstEventAttendeesHT = GetEventAttendeesHTList(lstEventAttendeeHTIDs)
        Catch ex As Exception
            'Suppress error, not sure if we need to show an error if non is found.
        End Try

        Return lstEventAttendeesHT
    End Function

    ''' <summary>
    ''' Loads the rows whose keys are in AttendeeIDs, each joined to its Profile row, and returns
    ''' them in reader order. An empty key list sends no query and returns an empty list.
    ''' </summary>
    Public Function GetEventAttendeesHTList(AttendeeIDs As List(Of Integer)) As List(Of WC_EventAttendeesHT)
        Dim objWC_Data As WC_Data
        Dim strSQL As String
        Dim Obj As WC_EventAttendeesHT
        Dim objReturnCollection As List(Of WC_EventAttendeesHT)

        objWC_Data = New WC_Data("")
        objReturnCollection = New List(Of WC_EventAttendeesHT)
        Try
            If AttendeeIDs.Count > 0 Then
                ' The left outer join keeps attendees whose ProfileID has no Profile row, with
                ' ISNULL turning their report name into ''. NeedsMoreInfo and ZeroProfileIDOK are
                ' returned as constant 0 so that the mapper finds those columns.
                strSQL = "Select EventAttendeesHT.*, ISNULL(Profile.ReportName, '') as ProfileReportName, 0 as NeedsMoreInfo, 0 as ZeroProfileIDOK From EventAttendeesHT" _
                         & " Left Outer Join Profile On EventAttendeesHT.ProfileID = Profile.ProfileID" _
                         & " Where AttendeeID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(AttendeeIDs, False) + ")"
                objWC_Data.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While objWC_Data.DataReader.Read()
                    Obj = New WC_EventAttendeesHT
                    MapDataReaderToObject(objWC_Data.DataReader, Obj)
                    ' Called after mapping, so the recorded original values are the loaded ones
                    ' rather than the defaults of a new object.
                    Obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objReturnCollection.Add(Obj)
                End While
                ' The reader is closed only after the loop has consumed every row; the Finally
                ' block then disposes WC_Data whether or not reading succeeded.
                objWC_Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return objReturnCollection

    End Function

    ''' <summary>
    ''' Copies each column onto obj only if the reader contains it, so the same mapper serves
    ''' queries that select only some columns. A missing column leaves that property at its current
    ''' value.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_EventAttendeesHT)
        If WC_Data.DataReaderHasColumn("AttendeeID", DataReader) = True Then obj.AttendeeID = WC_Data.GetDataReaderItemValue("AttendeeID", DataReader)
        If WC_Data.DataReaderHasColumn("EventSignUpID", DataReader) = True Then obj.EventSignUpID = WC_Data.GetDataReaderItemValue("EventSignUpID", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("EventID", DataReader) = True Then obj.EventID = WC_Data.GetDataReaderItemValue("EventID", DataReader)
        If WC_Data.DataReaderHasColumn("Prefix", DataReader) = True Then obj.Prefix = WC_Data.GetDataReaderItemValue("Prefix", DataReader)
        If WC_Data.DataReaderHasColumn("FName", DataReader) = True Then obj.FName = WC_Data.GetDataReaderItemValue("FName", DataReader)
        If WC_Data.DataReaderHasColumn("MI", DataReader) = True Then obj.MI = WC_Data.GetDataReaderItemValue("MI", DataReader)
        If WC_Data.DataReaderHasColumn("LName", DataReader) = True Then obj.LName = WC_Data.GetDataReaderItemValue("LName", DataReader)
        If WC_Data.DataReaderHasColumn("Suffix", DataReader) = True Then obj.Suffix = WC_Data.GetDataReaderItemValue("Suffix", DataReader)
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then obj.Email = WC_Data.GetDataReaderItemValue("Email", DataReader)
        If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then obj.Phone = WC_Data.GetDataReaderItemValue("Phone", DataReader)
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then obj.Address1 = WC_Data.GetDataReaderItemValue("Address1", DataReader)
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then obj.Address2 = WC_Data.GetDataReaderItemValue("Address2", DataReader)
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then obj.City = WC_Data.GetDataReaderItemValue("City", DataReader)
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then obj.State = WC_Data.GetDataReaderItemValue("State", DataReader)
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then obj.Zip = WC_Data.GetDataReaderItemValue("Zip", DataReader)
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then obj.ZipExt = WC_Data.GetDataReaderItemValue("ZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("Attended", DataReader) = True Then obj.Attended = WC_Data.GetDataReaderItemValue("Attended", DataReader)
        If WC_Data.DataReaderHasColumn("Custom1", DataReader) = True Then obj.Custom1 = WC_Data.GetDataReaderItemValue("Custom1", DataReader)
        If WC_Data.DataReaderHasColumn("Custom2", DataReader) = True Then obj.Custom2 = WC_Data.GetDataReaderItemValue("Custom2", DataReader)
        If WC_Data.DataReaderHasColumn("Custom3", DataReader) = True Then obj.Custom3 = WC_Data.GetDataReaderItemValue("Custom3", DataReader)
        If WC_Data.DataReaderHasColumn("Custom4", DataReader) = True Then obj.Custom4 = WC_Data.GetDataReaderItemValue("Custom4", DataReader)
        If WC_Data.DataReaderHasColumn("Custom5", DataReader) = True Then obj.Custom5 = WC_Data.GetDataReaderItemValue("Custom5", DataReader)
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        If WC_Data.DataReaderHasColumn("OrgName", DataReader) = True Then obj.OrgName = WC_Data.GetDataReaderItemValue("OrgName", DataReader)
        If WC_Data.DataReaderHasColumn("SurveyResponseID", DataReader) = True Then obj.SurveyResponseID = WC_Data.GetDataReaderItemValue("SurveyResponseID", DataReader)

        ' These three columns do not belong to EventAttendeesHT; they come from the computed
        ' select list in GetEventAttendeesHTList.
        If WC_Data.DataReaderHasColumn("ProfileReportName", DataReader) = True Then obj.ProfileReportName = WC_Data.GetDataReaderItemValue("ProfileReportName", DataReader)
        If WC_Data.DataReaderHasColumn("NeedsMoreInfo", DataReader) = True Then obj.NeedsMoreInfo = WC_Data.GetDataReaderItemValue("NeedsMoreInfo", DataReader)
        If WC_Data.DataReaderHasColumn("ZeroProfileIDOK", DataReader) = True Then obj.ZeroProfileIDOK = WC_Data.GetDataReaderItemValue("ZeroProfileIDOK", DataReader)
    End Sub

    ''' <summary>
    ''' Returns the keys of every attendee row that belongs to the sign-up, in reader order, or an
    ''' empty list when none match.
    ''' </summary>
    Private Function GetEventAttendeeHTIDs(intEventSignUpID As Integer) As List(Of Integer)
        Dim objWC_Data As New WC_Data("")
        Dim strSql As String
        Dim lstEventAttendeeHTIDs As New List(Of Integer)
        Try
            ' The argument is an Integer, so ToString yields only digits, and a value of 42 gives
            ' "Where EventSignUpID = 42".
            strSql = "Select AttendeeID From EventAttendeesHT Where EventSignUpID = " & intEventSignUpID.ToString
            objWC_Data.OpenDataReader(strSql, CommandType.Text, Nothing)
            While objWC_Data.DataReader.Read()
                ' GetInt32(0) reads the single selected column, AttendeeID, as a 32-bit integer,
                ' and DirectCast leaves that value unchanged.
                lstEventAttendeeHTIDs.Add(DirectCast(objWC_Data.DataReader.GetInt32(0), Integer))
            End While
            objWC_Data.CloseDataReader()
        Catch Ex As Exception
            Throw Ex
        Finally
            ' WC_Data is disposed in Finally whether or not the read succeeded, while exceptions
            ' still pass up to GetEventAttendeesHTListFromSignUpID, which discards them.
            objWC_Data.Dispose()
        End Try
        Return lstEventAttendeeHTIDs
    End Function

End Class
