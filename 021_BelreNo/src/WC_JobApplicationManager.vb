' Loads and saves WC_JobApplication objects against the JobApplication table by building SQL text
' and running it through WC_Data. Insert, Update and Delete each run one statement, either alone
' or inside a caller's open connection and transaction. Save drives those three from each item's
' ObjectCollectionState inside one transaction, and resets the states only after the commit
' succeeds. The readers map each row with MapDataReaderToObject and then record the loaded values
' as the object's original values, so later state tracking starts from what was read.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_JobApplicationManager

#Region "Public Methods"

    ''' <summary>
    ''' Builds one Insert statement from every property except ApplicationID. ReferringProfileID is
    ''' held as a string and goes through Val then CInt, so "12abc" becomes 12 and an empty or
    ''' non-numeric string becomes 0. Each text value is passed with a number that differs by
    ''' column: 254 for ResumeURL, 100 for the short fields, and Integer.MaxValue for Experience,
    ''' Education and OtherInfo.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_JobApplication, _
                      Optional ByVal TransactionConnection As SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim SQLQuery As String = _
             "Insert Into JobApplication(" & _
                    "JobListingID, ProfileID, ReferringProfileID, ResumeContentID, ResumeURL, Experience, Education, " & _
                    "AreaOfStudy, EducationLevel, OtherInfo, Status, Salary, HireDate, ReleaseDate, " & _
                    "Active, ChangedBy, ChangedDate" & _
            ")" & _
            "VALUES(" & _
                    obj.JobListingID.ToString & ", " & obj.ProfileID.ToString & ", " & CInt(Val(obj.ReferringProfileID)).ToString & ", " & obj.ResumeContentID.ToString & ", " & WC_Data.GetStringSQLValue(obj.ResumeURL, 254) & ", " & WC_Data.GetStringSQLValue(obj.Experience, Integer.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.Education, Integer.MaxValue) & ", " & _
                    WC_Data.GetStringSQLValue(obj.AreaOfStudy, 100) & ", " & WC_Data.GetStringSQLValue(obj.EducationLevel, 100) & ", " & WC_Data.GetStringSQLValue(obj.OtherInfo, Integer.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.Status, 100) & ", " & WC_Data.GetStringSQLValue(obj.Salary, 100) & ", " & WC_Data.GetDateSQLValue(obj.HireDate) & ", " & WC_Data.GetDateSQLValue(obj.ReleaseDate) & ", " & _
                    WC_Data.GetBooleanSQLValue(obj.Active) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy, 100) & ", " & WC_Data.GetDateSQLValue(obj.ChangedDate) & _
            ")"

            ' The value returned by ExecuteInsertCommand becomes obj.ApplicationID, and Update and
            ' Delete later use it in their Where clause. Only the connection is tested, so a
            ' caller who passes a connection also supplies the transaction that goes with it.
            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                obj.ApplicationID = objData.ExecuteInsertCommand(SQLQuery, TransactionConnection, TransactionObject)
            Else
                obj.ApplicationID = objData.ExecuteInsertCommand(SQLQuery, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes every column back for the row whose ApplicationID matches obj. Values are formatted
    ''' the same way as in Insert, so both statements handle a given property identically. An obj
    ''' still carrying ApplicationID 0 targets the row with ID 0.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_JobApplication, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim SQLQuery As String = _
              "Update JobApplication Set " & _
                    "JobListingID = " & obj.JobListingID.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", ReferringProfileID = " & CInt(Val(obj.ReferringProfileID)).ToString & ", ResumeContentID = " & obj.ResumeContentID.ToString & ", ResumeURL=" & WC_Data.GetStringSQLValue(obj.ResumeURL, 254) & ", Experience = " & WC_Data.GetStringSQLValue(obj.Experience, Integer.MaxValue) & ", Education = " & WC_Data.GetStringSQLValue(obj.Education, Integer.MaxValue) & ", " & _
                    "AreaOfStudy = " & WC_Data.GetStringSQLValue(obj.AreaOfStudy, 100) & ", EducationLevel = " & WC_Data.GetStringSQLValue(obj.EducationLevel, 100) & ", OtherInfo = " & WC_Data.GetStringSQLValue(obj.OtherInfo, Integer.MaxValue) & ", Status = " & WC_Data.GetStringSQLValue(obj.Status, 100) & ", Salary = " & WC_Data.GetStringSQLValue(obj.Salary, 100) & ", HireDate = " & WC_Data.GetDateSQLValue(obj.HireDate) & ", ReleaseDate = " & WC_Data.GetDateSQLValue(obj.ReleaseDate) & ", " & _
                    "Active = " & WC_Data.GetBooleanSQLValue(obj.Active) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 100) & ", ChangedDate = " & WC_Data.GetDateSQLValue(obj.ChangedDate) & _
              " Where ApplicationID = " & obj.ApplicationID.ToString

            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(SQLQuery, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(SQLQuery, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes the single row matching obj.ApplicationID. The object itself is left unchanged,
    ''' including its ApplicationID and its state.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_JobApplication, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim SQLQuery As String = "Delete From JobApplication Where ApplicationID = " & obj.ApplicationID.ToString

            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(SQLQuery, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(SQLQuery, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Saves a batch in one transaction on a connection that this method opens and owns. The
    ''' transaction uses the ReadUncommitted isolation level. Each item's Insert, Update or Delete
    ''' runs on the shared connection and transaction, so all of the statements commit together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_JobApplication))

        Dim objData As New WC_Data("")
        objData.Connection.Open()
        Dim objTran As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each oItem As WC_JobApplication In objCollection
                ' An ID of 0 overrides any recorded state. For example, an item with ApplicationID
                ' 0 that is marked Modified or Removed is inserted rather than updated or deleted.
                If oItem.ApplicationID = 0 Then oItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                ' Items in any other state, such as Unchanged, fall through to Case Else and send
                ' no statement.
                Select Case oItem.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(oItem, objData.Connection, objTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(oItem, objData.Connection, objTran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(oItem, objData.Connection, objTran)
                    Case Else
                End Select
            Next
            ' States are reset only after the commit, so when a statement fails the items keep the
            ' states they had and the same list can be passed to Save again.
            objTran.Commit()

            For Each oItem As WC_JobApplication In objCollection
                ' Every item is marked Unchanged, including the ones just deleted, which stay in
                ' the list.
                oItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' Any failure in the loop or in the commit passes the transaction and the exception to
            ' WC_SQLTransaction.RollBackTransaction. The Finally block then disposes objData in
            ' every case.
            WC_SQLTransaction.RollBackTransaction(objTran, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the rows whose ApplicationID is in the list. An empty list returns an empty
    ''' collection without touching the database.
    ''' </summary>
    Public Function GetJobApplicationsList(ByVal ApplicationIDs As List(Of Integer)) As List(Of WC_JobApplication)

        Dim objCollection As New List(Of WC_JobApplication)
        Dim objData As New WC_Data("")
        Try
            If ApplicationIDs.Count > 0 Then
                ' The IDs are integers joined by WC_ListHelper into the In clause.
                Dim SQLQuery As String = "Select * From JobApplication Where ApplicationID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ApplicationIDs, False) & ")"
                objData.OpenDataReader(SQLQuery, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim objJobApplication As New WC_JobApplication
                    MapDataReaderToObject(objData.DataReader, objJobApplication)
                    ' This runs after mapping, so the original values it records come from the
                    ' database row rather than from the defaults of a new object.
                    objJobApplication.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(objJobApplication)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objCollection

    End Function

    ''' <summary>
    ''' Returns every application for one job listing. A JobListingID of zero or less returns an
    ''' empty list without running a query.
    ''' </summary>
    Public Function GetJobApplicationsListByJobID(ByVal JobListingID As Integer) As List(Of WC_JobApplication)

        Dim objCollection As New List(Of WC_JobApplication)
        Dim objData As New WC_Data("")
        Try
            If JobListingID > 0 Then
                Dim SQLQuery As String = "Select * From JobApplication Where JobListingID = " & JobListingID.ToString
                objData.OpenDataReader(SQLQuery, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim objJobApplication As New WC_JobApplication
                    MapDataReaderToObject(objData.DataReader, objJobApplication)
                    objJobApplication.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(objJobApplication)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objCollection

    End Function

    ''' <summary>
    ''' Same as GetJobApplicationsListByJobID, but for several listings at once.
    ''' </summary>
    Public Function GetJobApplicationsListByJobIDs(ByVal JobListingIDs As List(Of Integer)) As List(Of WC_JobApplication)

        Dim objCollection As New List(Of WC_JobApplication)
        Dim objData As New WC_Data("")
        Try
            ' Emptiness is judged by the joined string rather than by Count. An empty list
            ' produces no query and returns an empty collection.
            If WC_ListHelper.ConvertListToCommaSeperatedString(JobListingIDs, False).Trim <> "" Then
                Dim SQLQuery As String = "Select * From JobApplication Where JobListingID In (" & WC_ListHelper.ConvertListToCommaSeperatedString(JobListingIDs, False) & ")"
                objData.OpenDataReader(SQLQuery, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim objJobApplication As New WC_JobApplication
                    MapDataReaderToObject(objData.DataReader, objJobApplication)
                    objJobApplication.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(objJobApplication)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objCollection

    End Function

    ''' <summary>
    ''' Returns the application with this ID. When the ID is zero or less, or when no row matches,
    ''' the caller gets a new, unmapped WC_JobApplication rather than Nothing.
    ''' </summary>
    Public Function GetJobApplication(ByVal JobApplicationID As Integer) As WC_JobApplication

        Dim objJobApplication As New WC_JobApplication
        Dim objData As New WC_Data("")
        Try
            If JobApplicationID > 0 Then
                Dim SQLQuery As String = "Select * From JobApplication Where ApplicationID = " & JobApplicationID & " "
                objData.OpenDataReader(SQLQuery, CommandType.Text, Nothing)
                ' Each row read replaces objJobApplication, so if more than one row matched, the
                ' last one read is returned.
                While objData.DataReader.Read
                    Dim objTempJobApplication As New WC_JobApplication
                    MapDataReaderToObject(objData.DataReader, objTempJobApplication)
                    objTempJobApplication.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objJobApplication = objTempJobApplication
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objJobApplication

    End Function

    ''' <summary>
    ''' Returns the latest application a profile made to a job listing. If either ID is zero or
    ''' less, no query runs and a blank object comes back.
    ''' </summary>
    Public Function GetJobApplication(ByVal JobID As Integer, ByVal ProfileID As Integer) As WC_JobApplication

        Dim objJobApplication As New WC_JobApplication
        Dim objData As New WC_Data("")
        Try
            If JobID > 0 And ProfileID > 0 Then
                ' Ordering by ApplicationID descending with Top 1 picks the highest ID. For
                ' example, if rows 12 and 40 both match, 40 is returned.
                Dim SQLQuery As String = "Select Top 1 * From JobApplication Where JobListingID = " & JobID & " AND ProfileID = " & ProfileID & " Order By ApplicationID DESC"
                objData.OpenDataReader(SQLQuery, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim objTempJobApplication As New WC_JobApplication
                    MapDataReaderToObject(objData.DataReader, objTempJobApplication)
                    objTempJobApplication.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objJobApplication = objTempJobApplication
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objJobApplication

    End Function


    ''' <summary>
    ''' Builds an unsaved application with ApplicationID 0, so Save will insert it. ChangedDate is
    ''' the time of this call, not the time of the save.
    ''' </summary>
    Public Function GetDefaultJobApplication() As WC_JobApplication

        ' ReferringProfileID is the string "0", which Insert and Update turn back into 0 through
        ' Val and CInt.
        Return New WC_JobApplication With {.Active = False, .ApplicationID = 0, .ChangedBy = "Web", .ChangedDate = DateTime.Now, .JobListingID = 0, .ProfileID = 0, .ReferringProfileID = CStr(0), .Status = "Applicant"}

    End Function

    ''' <summary>
    ''' Copies only the columns the reader actually contains, so a query that selects fewer columns
    ''' leaves the other properties as they were. Each value is converted with CInt, CStr, CDate or
    ''' CBool to match its property's type.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_JobApplication)

        If WC_Data.DataReaderHasColumn("ApplicationID", DataReader) = True Then obj.ApplicationID = CInt(WC_Data.GetDataReaderItemValue("ApplicationID", DataReader))
        If WC_Data.DataReaderHasColumn("JobListingID", DataReader) = True Then obj.JobListingID = CInt(WC_Data.GetDataReaderItemValue("JobListingID", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        ' The column is read as an integer and stored as text, so 15 becomes "15". This is the
        ' reverse of the Val and CInt conversion used when writing.
        If WC_Data.DataReaderHasColumn("ReferringProfileID", DataReader) = True Then obj.ReferringProfileID = CStr(CInt(WC_Data.GetDataReaderItemValue("ReferringProfileID", DataReader)))
        If WC_Data.DataReaderHasColumn("ResumeContentID", DataReader) = True Then obj.ResumeContentID = CInt(WC_Data.GetDataReaderItemValue("ResumeContentID", DataReader))
        If WC_Data.DataReaderHasColumn("ResumeURL", DataReader) = True Then obj.ResumeURL = CStr(WC_Data.GetDataReaderItemValue("ResumeURL", DataReader))
        If WC_Data.DataReaderHasColumn("Experience", DataReader) = True Then obj.Experience = CStr(WC_Data.GetDataReaderItemValue("Experience", DataReader))
        If WC_Data.DataReaderHasColumn("Education", DataReader) = True Then obj.Education = CStr(WC_Data.GetDataReaderItemValue("Education", DataReader))
        If WC_Data.DataReaderHasColumn("AreaOfStudy", DataReader) = True Then obj.AreaOfStudy = CStr(WC_Data.GetDataReaderItemValue("AreaOfStudy", DataReader))
        If WC_Data.DataReaderHasColumn("EducationLevel", DataReader) = True Then obj.EducationLevel = CStr(WC_Data.GetDataReaderItemValue("EducationLevel", DataReader))
        If WC_Data.DataReaderHasColumn("OtherInfo", DataReader) = True Then obj.OtherInfo = CStr(WC_Data.GetDataReaderItemValue("OtherInfo", DataReader))
        If WC_Data.DataReaderHasColumn("Status", DataReader) = True Then obj.Status = CStr(WC_Data.GetDataReaderItemValue("Status", DataReader))
        If WC_Data.DataReaderHasColumn("Salary", DataReader) = True Then obj.Salary = CStr(WC_Data.GetDataReaderItemValue("Salary", DataReader))
        If WC_Data.DataReaderHasColumn("HireDate", DataReader) = True Then obj.HireDate = CDate(WC_Data.GetDataReaderItemValue("HireDate", DataReader))
        If WC_Data.DataReaderHasColumn("ReleaseDate", DataReader) = True Then obj.ReleaseDate = CDate(WC_Data.GetDataReaderItemValue("ReleaseDate", DataReader))
        If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then obj.Active = CBool(WC_Data.GetDataReaderItemValue("Active", DataReader))
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        If WC_Data.DataReaderHasColumn("ChangedDate", DataReader) = True Then obj.ChangedDate = CDate(WC_Data.GetDataReaderItemValue("ChangedDate", DataReader))

    End Sub

#End Region

End Class
