' Maps rows of the JobListing table to WC_JobListing objects and back. Insert, Update and Delete
' build SQL text by joining values formatted by the WC_Data helpers, then run it on a WC_Data
' instance, either alone or on a connection and transaction the caller supplies. Save opens one
' connection and transaction, sends each object in a list to one of those three methods by its
' collection state, commits once, and then marks every object Unchanged. All the readers fill
' objects through MapDataReaderToObject and then call
' SetCurrentObjectValuesAsObjectOriginalPropertyValues on each. GetDefaultJobListing supplies a
' starting object whose dates are relative to now.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_JobListingManager

	Public Sub Insert(obj As WC_JobListing, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
		Try
			' The column list and the VALUES list must stay in the same order, because values are
			' matched by position. Numeric fields such as ProfileID, EntityID, CategoryCodeID,
			' InvoiceNum and RelatedProfileIdOverride are joined in without quoting. Text goes
			' through GetStringSQLValue, with a length argument where one is given.
			Dim strSQL As String = "Insert Into JobListing(ProfileID, EntityID, PositionTitle, NumberOfOpenings, PositionType, Category, CategoryID, Benefits, PositionStartDate, Duties, ExperienceRequired, WageSalary, WageSalaryFrequency, Commitment, Hours, HowToApply, CustomRegistrationURL, Directions, PostingStartDate, PostingEndDate, InvoiceNum, HideEmployer, Active, ChangedBy, ChangedDate, RelatedProfileIdOverride)" & _
						   "VALUES(" & obj.ProfileID.ToString & ", " & obj.EntityID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.PositionTitle, 254) & ", " & _
						   WC_Data.GetStringSQLValue(obj.NumberOfOpenings.ToString) & ", " & WC_Data.GetStringSQLValue(obj.PositionType.ToString) & ", " & WC_Data.GetStringSQLValue(obj.CategoryCode.ToString) & ", " & obj.CategoryCodeID & ", " & _
						   WC_Data.GetStringSQLValue(obj.Benefits) & ", " & WC_Data.GetDateSQLValue(obj.PositionStartDate) & ", " & WC_Data.GetStringSQLValue(obj.Duties, Integer.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.ExperienceRequired, Integer.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.WageSalary, 100) & ", " & WC_Data.GetStringSQLValue(obj.WageSalaryFrequency, 50) & ", " & WC_Data.GetStringSQLValue(obj.Commitment, 100) & ", " & WC_Data.GetStringSQLValue(obj.Hours, 100) & ", " & WC_Data.GetStringSQLValue(obj.HowToApply, Integer.MaxValue) & ", " & _
						   WC_Data.GetStringSQLValue(obj.CustomRegistrationURL, Integer.MaxValue) & ", " & WC_Data.GetStringSQLValue(obj.Directions, 254) & ", " & WC_Data.GetDateSQLValue(obj.PostingStartDate) & ", " & WC_Data.GetDateSQLValue(obj.PostingEndDate) & ", " & obj.InvoiceNum.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.HideEmployer) & ", " & WC_Data.GetBooleanSQLValue(obj.Active) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & WC_Data.GetDateSQLValue(obj.ChangedDate) & ", " & obj.RelatedProfileIdOverride.ToString() & ")"
			strSQL = strSQL

            Dim DB As New WC_Data("")
            ' Passing a connection puts the insert inside the caller's transaction, which is how
            ' Save groups many rows into one commit. A transaction object passed without a
            ' connection is not used.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand is written back into JobListingID.
                ' After an insert, the object therefore carries its new key, and a later Save will
                ' update it rather than insert it again.
                obj.JobListingID = DB.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.JobListingID = DB.ExecuteInsertCommand(strSQL)
            End If
            DB.Dispose()
            DB = Nothing

		Catch ex As Exception
			' Any failure goes back to the caller. When Save is the caller, the failure lands in
			' its Catch, which rolls back the whole batch.
			Throw ex
		End Try
	End Sub

	Public Sub Update(obj As WC_JobListing, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
		Try
			' Every column is rewritten from the object, not only the changed ones. The WHERE
			' clause matches on JobListingID alone, so an ID with no matching row makes the
			' statement affect no rows.
			Dim strSQL As String = "Update JobListing Set ProfileID = " & obj.ProfileID.ToString & ", EntityID = " & obj.EntityID.ToString() & ", PositionTitle = " & WC_Data.GetStringSQLValue(obj.PositionTitle, 254) & ", NumberOfOpenings = " & obj.NumberOfOpenings.ToString & ", PositionType = " & WC_Data.GetStringSQLValue(obj.PositionType.ToString) & ", Category = " & WC_Data.GetStringSQLValue(obj.CategoryCode.ToString) & ", CategoryID = " & obj.CategoryCodeID & ", Benefits = " & WC_Data.GetStringSQLValue(obj.Benefits) & ", PositionStartDate = " & WC_Data.GetDateSQLValue(obj.PositionStartDate) & ", Duties = " & WC_Data.GetStringSQLValue(obj.Duties, Integer.MaxValue) & ", ExperienceRequired = " & WC_Data.GetStringSQLValue(obj.ExperienceRequired, Integer.MaxValue) & ", " & _
			"WageSalary = " & WC_Data.GetStringSQLValue(obj.WageSalary, 100) & ", WageSalaryFrequency = " & WC_Data.GetStringSQLValue(obj.WageSalaryFrequency, 50) & ", Commitment = " & WC_Data.GetStringSQLValue(obj.Commitment, 100) & ", Hours = " & WC_Data.GetStringSQLValue(obj.Hours, 100) & ", HowToApply = " & WC_Data.GetStringSQLValue(obj.HowToApply, Integer.MaxValue) & ", CustomRegistrationURL = " & WC_Data.GetStringSQLValue(obj.CustomRegistrationURL, Integer.MaxValue) & ", Directions = " & WC_Data.GetStringSQLValue(obj.Directions, Integer.MaxValue) & ", PostingStartDate = " & _
			WC_Data.GetDateSQLValue(obj.PostingStartDate) & ", PostingEndDate = " & WC_Data.GetDateSQLValue(obj.PostingEndDate) & ", InvoiceNum = " & obj.InvoiceNum.ToString() & ", HideEmployer = " & WC_Data.GetBooleanSQLValue(obj.HideEmployer) & ", Active = " & WC_Data.GetBooleanSQLValue(obj.Active) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
			"ChangedDate = " & WC_Data.GetDateSQLValue(obj.ChangedDate) & ", RelatedProfileIdOverride = " & obj.RelatedProfileIdOverride.ToString() & " Where JobListingID = " & obj.JobListingID.ToString() & ""
			strSQL = strSQL

            Dim DB As New WC_Data("")
            ' Routing between the caller's transaction and a standalone command works the same way
            ' as in Insert.
            If TransactionConnection IsNot Nothing Then
                DB.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DB.ExecuteUpdateCommand(strSQL)
            End If
            DB.Dispose()
            DB = Nothing

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Delete(obj As WC_JobListing, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
		Try
			' Only JobListingID is read from the object. None of its other fields affect which row
			' is removed.
			Dim strSQL As String = "Delete From JobListing Where JobListingID = " & obj.JobListingID.ToString() & ""

            Dim DB As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DB.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DB.ExecuteDeleteCommand(strSQL)
            End If
            DB.Dispose()
            DB = Nothing

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Public Sub Save(objCollection As List(Of WC_JobListing))
		' This one connection is opened here and shared by every Insert, Update and Delete in the
		' loop. The Finally block disposes it whether the batch succeeds or fails.
		Dim db As New WC_Data
		db.Connection.Open()
		' The transaction uses the ReadUncommitted isolation level and covers the whole list, so
		' the rows are committed together or rolled back together.
		Dim objTransaction As SqlTransaction = db.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
		Try

			For Each obj In objCollection
				' An ID of zero overrides whatever state the object had. For example, a new object
				' marked Removed with JobListingID 0 becomes Added and is inserted, not deleted.
				' Objects left Unchanged match no Case and are skipped.
				If obj.JobListingID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				Select Case obj.ObjectCollectionState
					Case WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(obj, db.Connection, objTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Modified

                        Update(obj, db.Connection, objTransaction)
					Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, objTransaction)
				End Select
			Next
			' The commit happens only after every object has been processed. A failure partway
			' through leaves nothing committed from this batch.
			objTransaction.Commit()

			' set all object states to initial
			For Each obj In objCollection
				' States are reset only after a successful commit, so after a failure the objects
				' keep their states and can be saved again. Removed objects stay in the list; they
				' are only marked Unchanged.
				obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
			Next

		Catch ex As Exception
			' Failures from the loop or from the commit are handed to
			' WC_SQLTransaction.RollBackTransaction together with the exception.
			WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
		Finally
			db.Dispose()
			db = Nothing
		End Try
	End Sub

	''' <summary>
    ''' Returns the active job listings whose posting period includes today.
	''' </summary>
	Public Function GetJobListingList(Optional EntityID As Integer = 0) As List(Of WC_JobListing)
		Dim objCollection As New List(Of WC_JobListing)
		Dim DB As New WC_Data
		Try
			Dim strSQL As String = ""
			' An EntityID of zero or below means no entity filter, so listings for every entity
			' are returned.
			If EntityID > 0 Then
                ' The posting window uses GetDate(), so the database server's clock decides which
                ' listings are current, and both ends of the window are inclusive. Results come
                ' newest PositionStartDate first.
                strSQL = "Select * From JobListing " & _
                    "Where (PostingStartDate <= GetDate() AND PostingEndDate >= GetDate()) AND Active = 1 AND EntityID = " & EntityID & " ORDER BY PositionStartDate DESC"
			Else
                strSQL = "Select * From JobListing " & _
                    "Where (PostingStartDate <= GetDate() AND PostingEndDate >= GetDate()) AND Active = 1 ORDER BY PositionStartDate DESC"
			End If

			DB.OpenDataReader(strSQL)
			Do While DB.DataReader.Read()
				Dim obj As New WC_JobListing
				MapDataReaderToObject(DB.DataReader, obj)
				' Each object is mapped and has its original values recorded before it is added to
				' the list, so none of the loaded objects start out in a changed state.
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				objCollection.Add(obj)
			Loop
			DB.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			' The Finally block disposes DB even if reading fails. CloseDataReader runs only on
			' the success path.
			DB.Dispose()
		End Try
		Return objCollection
	End Function
	''' <summary>
    ''' Same code as above without the PostingStartDate, PostingEndDate and Active clauses
	''' </summary>
    Public Function GetActiveAndInActiveJobListingList(Optional EntityID As Integer = 0) As List(Of WC_JobListing)
        Dim objCollection As New List(Of WC_JobListing)
        Dim DB As New WC_Data
        Try
            Dim strSQL As String = ""
            ' Unlike GetJobListingList, this query has no posting-date or Active filter and sorts
            ' by PositionStartDate in ascending order.
            If EntityID > 0 Then
                strSQL = "Select * From JobListing " & _
                    "Where EntityID = " & EntityID & " ORDER BY PositionStartDate ASC"
            Else
                strSQL = "Select * From JobListing " & _
                    "ORDER BY PositionStartDate ASC"
            End If

            DB.OpenDataReader(strSQL)
            Do While DB.DataReader.Read()
                Dim obj As New WC_JobListing
                MapDataReaderToObject(DB.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            Loop
            DB.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try
        Return objCollection
    End Function

	Public Function GetJobListing(intJobID As Integer) As WC_JobListing
		' The result starts as a fresh WC_JobListing, not Nothing. An ID of zero or below, or an
		' ID with no matching row, therefore returns that empty object rather than Nothing.
		Dim objCollection As New WC_JobListing
		Try
			If intJobID > 0 Then
				Dim DB As New WC_Data
				' Top 1 keeps the loop to at most one pass, so objCollection ends up as the single
				' matched row.
				DB.OpenDataReader("Select Top 1 * From JobListing " & _
							 "Where JobListingID = " & intJobID & "")
				Do While DB.DataReader.Read()
					Dim obj As New WC_JobListing
					MapDataReaderToObject(DB.DataReader, obj)
					obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					objCollection = obj
				Loop
				DB.CloseDataReader()
				DB.Dispose()
				DB = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return objCollection
	End Function

	Public Function GetJobListingList(JobListingIDs As List(Of Integer)) As List(Of WC_JobListing)
		Dim objCollection As New List(Of WC_JobListing)
		Dim DB As New WC_Data
		Try
			' An empty list returns an empty collection without running a query. A list that is
			' Nothing fails on Count, and that failure is passed on to the caller.
			If JobListingIDs.Count > 0 Then
				' The IDs are turned into a comma-separated IN list. Duplicate IDs still return
				' each row once, and because there is no ORDER BY, the result order is up to the
				' database.
				Dim strSQL As String = "Select * From JobListing " & _
							 "Where JobListingID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(JobListingIDs, False) & ")"
				DB.OpenDataReader(strSQL)
				Do While DB.DataReader.Read()
					Dim obj As New WC_JobListing
					MapDataReaderToObject(DB.DataReader, obj)
					obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
					objCollection.Add(obj)
				Loop
				DB.CloseDataReader()
			End If
		Catch ex As Exception
			Throw ex
		Finally
			DB.Dispose()
		End Try
		Return objCollection
	End Function

    ''' <summary>
    ''' Used within multiple functions within this class
    ''' </summary>
	Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_JobListing)
		' Each column is checked for before it is read, so a query that selects only some columns
		' still maps. Fields whose columns are absent keep whatever value the object already had.
		If WC_Data.DataReaderHasColumn("JobListingID", DataReader) = True Then obj.JobListingID = WC_Data.GetDataReaderItemValue("JobListingID", DataReader)
		If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
		If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then obj.EntityID = WC_Data.GetDataReaderItemValue("EntityID", DataReader)
		If WC_Data.DataReaderHasColumn("PositionTitle", DataReader) = True Then obj.PositionTitle = WC_Data.GetDataReaderItemValue("PositionTitle", DataReader)
		If WC_Data.DataReaderHasColumn("NumberOfOpenings", DataReader) = True Then obj.NumberOfOpenings = WC_Data.GetDataReaderItemValue("NumberOfOpenings", DataReader)
		If WC_Data.DataReaderHasColumn("PositionType", DataReader) = True Then obj.PositionType = WC_Data.GetDataReaderItemValue("PositionType", DataReader)
		' The database column names differ from the property names here: Category fills
		' CategoryCode, and CategoryID fills CategoryCodeID. Insert and Update write the same pair
		' back.
		If WC_Data.DataReaderHasColumn("Category", DataReader) = True Then obj.CategoryCode = WC_Data.GetDataReaderItemValue("Category", DataReader)
		If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then obj.CategoryCodeID = WC_Data.GetDataReaderItemValue("CategoryID", DataReader)
		If WC_Data.DataReaderHasColumn("Benefits", DataReader) = True Then obj.Benefits = WC_Data.GetDataReaderItemValue("Benefits", DataReader)
		If WC_Data.DataReaderHasColumn("PositionStartDate", DataReader) = True Then obj.PositionStartDate = WC_Data.GetDataReaderItemValue("PositionStartDate", DataReader)
		If WC_Data.DataReaderHasColumn("Duties", DataReader) = True Then obj.Duties = WC_Data.GetDataReaderItemValue("Duties", DataReader)
		If WC_Data.DataReaderHasColumn("ExperienceRequired", DataReader) = True Then obj.ExperienceRequired = WC_Data.GetDataReaderItemValue("ExperienceRequired", DataReader)
		If WC_Data.DataReaderHasColumn("WageSalary", DataReader) = True Then obj.WageSalary = WC_Data.GetDataReaderItemValue("WageSalary", DataReader)
		If WC_Data.DataReaderHasColumn("WageSalaryFrequency", DataReader) = True Then obj.WageSalaryFrequency = WC_Data.GetDataReaderItemValue("WageSalaryFrequency", DataReader)
		If WC_Data.DataReaderHasColumn("Commitment", DataReader) = True Then obj.Commitment = WC_Data.GetDataReaderItemValue("Commitment", DataReader)
		If WC_Data.DataReaderHasColumn("Hours", DataReader) = True Then obj.Hours = WC_Data.GetDataReaderItemValue("Hours", DataReader)
		If WC_Data.DataReaderHasColumn("HowToApply", DataReader) = True Then obj.HowToApply = WC_Data.GetDataReaderItemValue("HowToApply", DataReader)
		If WC_Data.DataReaderHasColumn("CustomRegistrationURL", DataReader) = True Then obj.CustomRegistrationURL = WC_Data.GetDataReaderItemValue("CustomRegistrationURL", DataReader)
		If WC_Data.DataReaderHasColumn("Directions", DataReader) = True Then obj.Directions = WC_Data.GetDataReaderItemValue("Directions", DataReader)
		If WC_Data.DataReaderHasColumn("PostingStartDate", DataReader) = True Then obj.PostingStartDate = WC_Data.GetDataReaderItemValue("PostingStartDate", DataReader)
		If WC_Data.DataReaderHasColumn("PostingEndDate", DataReader) = True Then obj.PostingEndDate = WC_Data.GetDataReaderItemValue("PostingEndDate", DataReader)
		If WC_Data.DataReaderHasColumn("InvoiceNum", DataReader) = True Then obj.InvoiceNum = WC_Data.GetDataReaderItemValue("InvoiceNum", DataReader)
		If WC_Data.DataReaderHasColumn("HideEmployer", DataReader) = True Then obj.HideEmployer = WC_Data.GetDataReaderItemValue("HideEmployer", DataReader)
		If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then obj.Active = WC_Data.GetDataReaderItemValue("Active", DataReader)
		If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
		If WC_Data.DataReaderHasColumn("ChangedDate", DataReader) = True Then obj.ChangedDate = WC_Data.GetDataReaderItemValue("ChangedDate", DataReader)
		If WC_Data.DataReaderHasColumn("RelatedProfileIdOverride", DataReader) = True Then obj.RelatedProfileIdOverride = WC_Data.GetDataReaderItemValue("RelatedProfileIdOverride", DataReader)
	End Sub

	''' <summary>
    ''' Returns a new job listing filled with default values.
	''' </summary>
    Public Function GetDefaultJobListing() As WC_JobListing
		' The dates follow from the moment of the call. Called at time D, posting runs from D to
		' D+30 days and the position starts at D+31, one day after posting ends. Because Active is
		' False, a default listing does not appear in GetJobListingList until Active is set and
		' saved.
		Return New WC_JobListing() With {.Benefits = "", .Commitment = "", _
			.Directions = "", .Duties = "", .ExperienceRequired = "", .Hours = "", _
			.HowToApply = "", .CustomRegistrationURL = "", .InvoiceNum = 0, _
			.NumberOfOpenings = 1, .PositionStartDate = Date.Now.AddDays(31), _
			.PositionTitle = "", .PositionType = "", .PostingEndDate = Date.Now.AddDays(30), _
			.PostingStartDate = Date.Now.AddDays(0), .ProfileID = 0, .EntityID = 0, _
			.WageSalary = "", .WageSalaryFrequency = "Monthly", .HideEmployer = False, _
			.Active = False, .ChangedBy = "Web", .ChangedDate = Date.Now.AddDays(0)}
	End Function

End Class
