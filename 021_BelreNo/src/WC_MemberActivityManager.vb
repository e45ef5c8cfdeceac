''' <summary>
''' Stores and loads MemberActivity rows. Insert, Update and Delete each build one SQL statement
''' from a WC_MemberActivity and run it through a WC_Data layer from the base class, either on the
''' caller's connection and transaction or on their own. Save runs those three methods inside one
''' transaction, choosing among them by each object's collection state, and marks every object
''' Unchanged once the commit succeeds. GetMemberActivityList reads rows by ID and fills objects
''' through MapDataReaderToObject, which copies only the columns present in the reader, then records
''' the loaded values as each object's originals.
''' </summary>
Public Class WC_MemberActivityManager
    Inherits WC_DataManagerBase

    Public Sub Insert(ByVal obj As WelviNo.WC_MemberActivity, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        'Do any default values needed for insert
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        ' Values are written straight into the statement: numbers by ToString, and strings, dates
        ' and booleans through the WC_Data helpers, with each string paired with a length (50,
        ' 4000 or 254) for its column. The column list and the VALUES list must stay in the same
        ' order.
        Try
            'Build the SQL statement
            Dim SQL As String = "Insert Into MemberActivity(ProfileID, ActivityTypeID, ActivityType, ActivityDate, Descr, DateCreated, DateChanged, ChangedBy, EntityID, ExternalID, PrimaryEntity, Member, Prospect, Source, Status, MemberSince, ActivityStartDate, ActivityEndDate, BillingID, Inactive, DateInactive, ActivityValue)" _
& "VALUES(" + obj.ProfileID.ToString + ", " + obj.ActivityTypeID.ToString + ", " + WC_Data.GetStringSQLValue(obj.ActivityType, 50) + ", " + WC_Data.GetDateSQLValue(obj.ActivityDate) + ", " + WC_Data.GetStringSQLValue(obj.Descr, 4000) + ", " + WC_Data.GetDateSQLValueWithTime(obj.DateCreated) + ", " + WC_Data.GetDateSQLValueWithTime(obj.DateChanged) + ", " + WC_Data.GetStringSQLValue(obj.ChangedBy, 50) + ", " + obj.EntityID.ToString + ", " + WC_Data.GetStringSQLValue(obj.ExternalID, 50) + ", " + WC_Data.GetBooleanSQLValue(obj.PrimaryEntity) + ", " + WC_Data.GetBooleanSQLValue(obj.Member) + ", " + WC_Data.GetBooleanSQLValue(obj.Prospect) + ", " + WC_Data.GetStringSQLValue(obj.Source, 50) + ", " + WC_Data.GetStringSQLValue(obj.Status, 50) + ", " + WC_Data.GetDateSQLValue(obj.MemberSince) + ", " + WC_Data.GetDateSQLValue(obj.ActivityStartDate) + ", " + WC_Data.GetDateSQLValue(obj.ActivityEndDate) + ", " + obj.BillingID.ToString + ", " + WC_Data.GetBooleanSQLValue(obj.Inactive) + ", " + WC_Data.GetDateSQLValue(obj.DateInactive) + ", " + WC_Data.GetStringSQLValue(obj.ActivityValue, 254) + ")"
            ' Execute the command
            Dim Data As WC_Data = MyBase.InitializeDataAccessLayer()

            ' With a caller's connection the insert joins that transaction, as Save and
            ' MakeProfileAMember require; otherwise WC_Data runs it alone. Either way the value
            ' ExecuteInsertCommand returns becomes ActivityID, so obj points at its new row
            ' afterwards.
            If TransactionConnection IsNot Nothing Then
                obj.ActivityID = Data.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.ActivityID = Data.ExecuteInsertCommand(SQL)
            End If

            Data.Dispose()
        Catch ex As Exception
            ' The exception is rethrown so the caller sees the failure; inside Save this is what
            ' reaches the rollback call.
            Throw ex
        End Try

    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_MemberActivity, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        'Do any default values needed for update
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            ' Every column is rewritten from obj, not just the changed ones, and the row is
            ' matched only by ActivityID; an ActivityID with no matching row changes nothing.
            Dim SQL As String = "Update MemberActivity Set ProfileID = " + obj.ProfileID.ToString + ", ActivityTypeID = " + obj.ActivityTypeID.ToString + ", ActivityType = " + WC_Data.GetStringSQLValue(obj.ActivityType, 50) + ", ActivityDate = " + WC_Data.GetDateSQLValue(obj.ActivityDate) + ", Descr = " + WC_Data.GetStringSQLValue(obj.Descr, 4000) + ", DateCreated = " + WC_Data.GetDateSQLValueWithTime(obj.DateCreated) + ", DateChanged = " + WC_Data.GetDateSQLValueWithTime(obj.DateChanged) + ", ChangedBy = " + WC_Data.GetStringSQLValue(obj.ChangedBy, 50) + ", EntityID = " + obj.EntityID.ToString + ", ExternalID = " + WC_Data.GetStringSQLValue(obj.ExternalID, 50) + ", PrimaryEntity = " + WC_Data.GetBooleanSQLValue(obj.PrimaryEntity) + ", Member = " + WC_Data.GetBooleanSQLValue(obj.Member) + ", Prospect = " + WC_Data.GetBooleanSQLValue(obj.Prospect) + ", Source = " + WC_Data.GetStringSQLValue(obj.Source, 50) + ", Status = " + WC_Data.GetStringSQLValue(obj.Status, 50) + ", MemberSince = " + WC_Data.GetDateSQLValue(obj.MemberSince) + ", ActivityStartDate = " + WC_Data.GetDateSQLValue(obj.ActivityStartDate) + ", ActivityEndDate = " + WC_Data.GetDateSQLValue(obj.ActivityEndDate) + ", BillingID = " + obj.BillingID.ToString + ", Inactive = " + WC_Data.GetBooleanSQLValue(obj.Inactive) + ", DateInactive = " + WC_Data.GetDateSQLValue(obj.DateInactive) + ", ActivityValue = " + WC_Data.GetStringSQLValue(obj.ActivityValue, 254) + " Where ActivityID = " + obj.ActivityID.ToString
            Dim Data As WC_Data = MyBase.InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                Data.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                Data.ExecuteUpdateCommand(SQL)
            End If

            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_MemberActivity, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only ActivityID is used and the other properties are ignored; an ActivityID of 0, or
            ' one with no row, deletes nothing.
            Dim SQL As String = "Delete From MemberActivity Where ActivityID = " + obj.ActivityID.ToString
            Dim Data As WC_Data = MyBase.InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                Data.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                Data.ExecuteDeleteCommand(SQL)
            End If

            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes a list of edited objects in one transaction, where each object's
    ''' ObjectCollectionState picks Insert, Update or Delete, and Unchanged objects are passed over.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_MemberActivity))
        Dim Data As WC_Data = MyBase.InitializeDataAccessLayer
        'Associate the data layers connection with the transaction.
        Data.Connection.Open()
        ' The same connection and ReadUncommitted transaction are handed to every Insert, Update
        ' and Delete below, so all the writes commit together.
        Dim Trans As SqlClient.SqlTransaction = Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' Loop thru all the objects in the collection
            For Each obj As WelviNo.WC_MemberActivity In objCollection
                ' An ActivityID of 0 means no row exists yet, so the state is forced to Added
                ' whatever it was; a new object marked Modified with ActivityID 0 is therefore
                ' inserted, not updated.
                If obj.ActivityID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' Insert sets obj.ActivityID from the new row, so a later Save can update
                        ' or delete the object by that ID.
                        Insert(obj, Data.Connection, Trans)
                        'Retrieve the record ID from the insert and assign it to the object
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, Data.Connection, Trans)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, Data.Connection, Trans)
                End Select
            Next
            'Commit the transaction
            Trans.Commit()
            ' States are reset only after Commit succeeds, so after a failure they stay as they
            ' were for another attempt. Removed objects stay in the list, now marked Unchanged, so
            ' a later Save passes them over.
            For Each member As WelviNo.WC_MemberActivity In objCollection
                member.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any exception from the loop or the commit is handed, together with the transaction,
            ' to WC_SQLTransaction.RollBackTransaction, and the object states are left untouched.
            WC_SQLTransaction.RollBackTransaction(Trans, ex)
        Finally
            ' Disposing in Finally releases the data layer whether the commit path or the rollback
            ' path ran.
            Data.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An empty ID list runs no query and returns an empty list. IDs that have no row are simply
    ''' absent from the result, and rows come back in the order the reader returns them, not in the
    ''' order of the list.
    ''' </summary>
    Public Function GetMemberActivityList(ActivityIDs As List(Of Integer)) As List(Of WelviNo.WC_MemberActivity)
        Dim tmpResults As New List(Of WelviNo.WC_MemberActivity)
        Dim Data As WC_Data = MyBase.InitializeDataAccessLayer

        Try
            If ActivityIDs.Count > 0 Then
                ' The IDs are joined with commas into an IN clause, and Select * gives
                ' MapDataReaderToObject every column to copy.
                Dim SQL As String = "Select * From MemberActivity Where ActivityID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(ActivityIDs, False) + ")"
                Data.OpenDataReader(SQL)
                While Data.DataReader.Read
                    Dim tmpObj As New WelviNo.WC_MemberActivity
                    ' The object is mapped first and its values recorded as originals afterwards,
                    ' so the recorded baseline is exactly what the database returned.
                    Me.MapDataReaderToObject(Data.DataReader, tmpObj)
                    'Set the object's object collection state to unchanged because it was just loaded from the database.
                    tmpObj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    'Now add the row's object to the collection
                    tmpResults.Add(tmpObj)
                End While
                Data.CloseDataReader()
            End If
        Catch ex As Exception
            ' Failures are rethrown to the caller, while the Finally block still disposes Data.
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return tmpResults
    End Function

    ''' <summary>
    ''' Copies reader columns onto obj by name. Each column is checked before it is read, so a query
    ''' that selects only some columns fills only those properties and leaves the rest of obj as it
    ''' was.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_MemberActivity)
        'Map each data row element to the proper object property
        If WC_Data.DataReaderHasColumn("ActivityID", DataReader) = True Then
            ' Each value goes through GetDataReaderItemValue and then through CInt, CStr, CDate or
            ' CBool to match the property's type.
            obj.ActivityID = CInt(WC_Data.GetDataReaderItemValue("ActivityID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityTypeID", DataReader) = True Then
            obj.ActivityTypeID = CInt(WC_Data.GetDataReaderItemValue("ActivityTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityType", DataReader) = True Then
            obj.ActivityType = CStr(WC_Data.GetDataReaderItemValue("ActivityType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityDate", DataReader) = True Then
            obj.ActivityDate = CDate(WC_Data.GetDataReaderItemValue("ActivityDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then
            obj.EntityID = CInt(WC_Data.GetDataReaderItemValue("EntityID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ExternalID", DataReader) = True Then
            obj.ExternalID = CStr(WC_Data.GetDataReaderItemValue("ExternalID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PrimaryEntity", DataReader) = True Then
            obj.PrimaryEntity = CBool(WC_Data.GetDataReaderItemValue("PrimaryEntity", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Member", DataReader) = True Then
            obj.Member = CBool(WC_Data.GetDataReaderItemValue("Member", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Prospect", DataReader) = True Then
            obj.Prospect = CBool(WC_Data.GetDataReaderItemValue("Prospect", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Source", DataReader) = True Then
            obj.Source = CStr(WC_Data.GetDataReaderItemValue("Source", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Status", DataReader) = True Then
            obj.Status = CStr(WC_Data.GetDataReaderItemValue("Status", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("MemberSince", DataReader) = True Then
            obj.MemberSince = CDate(WC_Data.GetDataReaderItemValue("MemberSince", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityStartDate", DataReader) = True Then
            obj.ActivityStartDate = CDate(WC_Data.GetDataReaderItemValue("ActivityStartDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityEndDate", DataReader) = True Then
            obj.ActivityEndDate = CDate(WC_Data.GetDataReaderItemValue("ActivityEndDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("BillingID", DataReader) = True Then
            obj.BillingID = CInt(WC_Data.GetDataReaderItemValue("BillingID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then
            obj.Inactive = CBool(WC_Data.GetDataReaderItemValue("Inactive", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateInactive", DataReader) = True Then
            obj.DateInactive = CDate(WC_Data.GetDataReaderItemValue("DateInactive", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityValue", DataReader) = True Then
            obj.ActivityValue = CStr(WC_Data.GetDataReaderItemValue("ActivityValue", DataReader))
        End If
    End Sub


End Class
