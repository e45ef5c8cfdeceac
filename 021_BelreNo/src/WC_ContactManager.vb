' Reads and writes rows of the Contact table for WC_Contact objects by building SQL text and
' handing it to WC_Data to run. Most lookups take two steps: a query collects ContactID values,
' then GetContactList loads the full rows plus the linked profile's report name and maps each one
' through MapDataReaderToObject. Insert, Update and Delete each run on their own data layer unless
' a connection and transaction are passed in. Save uses that path to put a whole list of objects
' into one transaction, and it resets their states only after the commit. Both write paths stamp
' DateChanged and fill a blank ChangedBy with the current application user before they check that
' ProfileId is positive.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Derives from WC_DataManagerBase, whose InitializeDataAccessLayer supplies the WC_Data used by
''' Save and most reading methods; Insert, Update, Delete and GetProfileIDFromContactID create a
''' WC_Data directly instead.
''' </summary>
Public Class WC_ContactManager
    Inherits WC_DataManagerBase

#Region " Insert "
    ''' <summary>
    ''' Inserts a new record in the database based on the object values that are passed in. If the ProfileID, ContactDate or Contactee are not Null
    ''' then they must contain valid values.
    ''' </summary>
    ''' <param name="obj">
    ''' The object that contains the needed values to do the insert.
    ''' </param>
    ''' <remarks>
    ''' <para>When the insert is complete, obj will contain the new primary key value.</para>
    ''' </remarks>
    Public Shared Sub Insert(ByVal obj As WC_Contact,
                             Optional ByVal TransactionConnection As SqlConnection = Nothing,
                             Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' Both audit stamps are set to the current time on every insert, replacing anything the
        ' caller set; they are assigned as text and later formatted by GetDateSQLValueWithTime.
        obj.DateCreated = DateTime.Now.ToString()
        obj.DateChanged = DateTime.Now.ToString()

        ' Only a blank or whitespace-only ChangedBy is replaced, so a name the caller supplied is
        ' kept; this runs before the ProfileId check, so obj is already modified even when the
        ' insert is then rejected.
        If obj.ChangedBy.Trim = "" Then obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username 'Add the current user here

        ' Validation sits outside the Try, so a ProfileId of 0 or below raises this exception
        ' directly and no SQL is built, but DateCreated, DateChanged and ChangedBy on obj have
        ' already been changed.
        If obj.ProfileId <= 0 Then
            Throw New Exception("ProfileID must be greater than 0")
        End If

        Try
            ' The column list and the value list must stay in the same order, 20 entries each, so
            ' adding a column means adding its value at the matching position. ContactId is left
            ' out because its value comes back from the insert. Numeric fields are written with
            ' ToString, while text, dates and the Boolean go through the WC_Data formatters.
            Dim SQL As String = "Insert Into Contact(" &
                                "ProfileId, " &
                                "ContactDate, " &
                                "ContactType, " &
                                "Descr, " &
                                "DateCreated, " &
                                "DateChanged, " &
                                "ReminderDate, " &
                                "TalkedWith, " &
                                "Contactee, " &
                                "ContacteeUserNum, " &
                                "Subject, " &
                                "Hours, " &
                                "ChangedBy, " &
                                "MessageID, " &
                                "SalesID, " &
                                "TaskID, " &
                                "TalkedWithEmail, " &
                                "ContacteeEmail, " &
                                "IsPublic, " &
                                "ProjectID" &
                                ")VALUES(" &
                                obj.ProfileId.ToString & ", " &
                                WC_Data.GetDateSQLValue(obj.ContactDate) & ", " &
                                WC_Data.GetStringSQLValue(obj.ContactType) & ", " &
                                WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                                WC_Data.GetDateSQLValue(obj.ReminderDate) & ", " &
                                WC_Data.GetStringSQLValue(obj.TalkedWith) & ", " &
                                WC_Data.GetStringSQLValue(obj.Contactee) & ", " &
                                obj.ContacteeUserNum.ToString & ", " &
                                WC_Data.GetStringSQLValue(obj.Subject) & ", " &
                                obj.Hours.ToString & ", " &
                                WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " &
                                obj.MessageID.ToString & ", " &
                                obj.SalesID.ToString & ", " &
                                obj.TaskID.ToString & ", " &
                                WC_Data.GetStringSQLValue(obj.TalkedWithEmail) & ", " &
                                WC_Data.GetStringSQLValue(obj.ContacteeEmail) & ", " &
                                WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", " &
                                obj.ProjectID.ToString & ")"

            Dim wData As New WC_Data()
            ' Only the connection is tested: when it is given, the transaction argument is passed
            ' through as it is, so callers such as Save supply both together. The value returned
            ' by ExecuteInsertCommand becomes obj.ContactId, which is how the caller learns the
            ' new key.
            If Not TransactionConnection Is Nothing Then
                obj.ContactId = wData.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.ContactId = wData.ExecuteInsertCommand(SQL)
            End If
            wData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Convenience overload for logging a contact in one call, with ContactDate set to now,
    ''' IsPublic True and no transaction. Fields not set here keep WC_Contact's defaults, and the
    ''' full Insert still enforces ProfileID above 0. The new object is not returned, so its new
    ''' ContactId is not available to the caller.
    ''' </summary>
    Public Shared Sub Insert(ByVal ProfileID As Integer, ByVal UserNum As Integer, ByVal ContactType As String, ByVal Subject As String, ByVal TalkedWith As String, ByVal Descr As String)
        Insert(New WC_Contact() With {.ProfileId = ProfileID, .ContacteeUserNum = UserNum, .ContactType = ContactType, .TalkedWith = TalkedWith, .Descr = Descr, .Subject = Subject, .ContactDate = DateTime.Now(), .IsPublic = True})
    End Sub


#End Region

#Region " Update "
    ''' <summary>
    ''' Writes every column of obj back to the row with the matching ContactId, DateCreated
    ''' included, so obj should come from a full load such as GetContactList. A property left at its
    ''' default overwrites the stored value. Only DateChanged is restamped.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Contact,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateChanged = DateTime.Now.ToString()

        If obj.ChangedBy.Trim = "" Then obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username 'Add the current user here

        ' This check runs after DateChanged and ChangedBy have been set, so a rejected update
        ' still leaves those two changed on obj.
        If obj.ProfileId <= 0 Then
            Throw New Exception("ProfileID must be greater than 0")
        End If

        Try
            ' The Where clause uses obj.ContactId alone, and ContactId never appears in the Set
            ' list, so this method cannot change a row's key.
            Dim SQL As String = "Update Contact Set " &
                                "ProfileId = " & obj.ProfileId.ToString & ", " &
                                "ContactDate = " & WC_Data.GetDateSQLValue(obj.ContactDate) & ", " &
                                "ContactType = " & WC_Data.GetStringSQLValue(obj.ContactType) & ", " &
                                "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " &
                                "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                                "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                                "ReminderDate = " & WC_Data.GetDateSQLValue(obj.ReminderDate) & ", " &
                                "TalkedWith = " & WC_Data.GetStringSQLValue(obj.TalkedWith) & ", " &
                                "Contactee = " & WC_Data.GetStringSQLValue(obj.Contactee) & ", " &
                                "ContacteeUserNum = " & obj.ContacteeUserNum.ToString & ", " &
                                "Subject = " & WC_Data.GetStringSQLValue(obj.Subject) & ", " &
                                "Hours = " & obj.Hours.ToString & ", " &
                                "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " &
                                "MessageID = " & obj.MessageID.ToString & ", " &
                                "SalesID = " & obj.SalesID.ToString & ", " &
                                "TaskID = " & obj.TaskID.ToString & ", " &
                                "TalkedWithEmail = " & WC_Data.GetStringSQLValue(obj.TalkedWithEmail) & ", " &
                                "ContacteeEmail = " & WC_Data.GetStringSQLValue(obj.ContacteeEmail) & ", " &
                                "IsPublic = " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", " &
                                "ProjectID = " & obj.ProjectID.ToString &
                                " Where ContactId = " & obj.ContactId.ToString
            Dim wData As New WC_Data()
            ' Uses the same connection test as Insert; Save passes its open connection and
            ' transaction here so the update joins the batch.
            If Not TransactionConnection Is Nothing Then
                wData.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                wData.ExecuteUpdateCommand(SQL)
            End If
            wData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Delete "
    ''' <summary>
    ''' Removes the row by ContactId only; no other field of obj is read, so an object with just the
    ''' key set is enough.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Contact,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim SQL As String = "Delete From Contact Where ContactId = " & obj.ContactId.ToString
            Dim wData As New WC_Data()
            If Not TransactionConnection Is Nothing Then
                wData.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                wData.ExecuteDeleteCommand(SQL)
            End If
            wData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Save "
    ''' <summary>
    ''' Saves an entire list of objects depending on their individual states.
    ''' </summary>
    ''' <param name="objCollection">
    ''' The list of objects to save.
    ''' </param>
    Public Sub Save(ByVal objCollection As List(Of WC_Contact))
        ' The WC_Data supplied here owns the one connection that is opened and shared by every
        ' Insert, Update and Delete in the loop, all under a single transaction at ReadUncommitted
        ' isolation.
        Dim oData As WC_Data = InitializeDataAccessLayer()
        oData.Connection.Open()
        Dim transaction As SqlTransaction = oData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each currentObj As WC_Contact In objCollection
                ' A ContactId of 0 forces the object to Added whatever state it carried; for
                ' example, a new object marked Modified is inserted rather than sent to Update
                ' with Where ContactId = 0.
                If currentObj.ContactId = 0 Then
                    currentObj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any other state, such as Unchanged, match no Case and are skipped.
                Select Case currentObj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(currentObj,
                               oData.Connection,
                               transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(currentObj,
                               oData.Connection,
                               transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(currentObj,
                               oData.Connection,
                               transaction)
                End Select
            Next

            ' States are reset to Unchanged only after Commit succeeds, so a failed batch leaves
            ' each object in the state the loop gave it, and any ContactId that Insert already
            ' assigned stays on its object.
            transaction.Commit()
            For Each currentObj As WC_Contact In objCollection
                currentObj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any exception from the loop or the commit is passed to
            ' WC_SQLTransaction.RollBackTransaction together with the transaction, and the Finally
            ' then disposes oData on every path.
            WC_SQLTransaction.RollBackTransaction(transaction, ex)
        Finally
            oData.Dispose()
        End Try
    End Sub

#End Region

#Region " Get Contact "
    ''' <summary>
    ''' Finds contacts by the start of their profile's ASF value. The IDs come first, then
    ''' GetContactList loads the full objects.
    ''' </summary>
    Public Function GetContactKeywordQuickSearchResults(ByVal Keyword As String) As List(Of WC_Contact)
        Dim tmpCol As New List(Of WC_Contact)
        Dim tmpTempCol As New List(Of Integer)
        Dim wData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Single quotes are doubled so the keyword stays inside the literal, e.g. O'Br becomes
            ' Like 'O''Br%'. Percent and underscore in the keyword still act as LIKE wildcards, an
            ' empty keyword matches every contact that has a profile, and the inner join drops
            ' contacts without one. The cast to int lets GetInt32 read the ID.
            Dim SQL As String = "Select cast(ContactID as int) From Contact Inner Join Profile On Contact.ProfileID = Profile.ProfileID Where Profile.ASF Like '" & Keyword.Replace("'", "''") & "%'"
            wData.OpenDataReader(SQL)
            While wData.DataReader.Read
                tmpTempCol.Add(wData.DataReader.GetInt32(0))
            End While
            ' The reader is closed before GetContactList runs with its own data layer, so the
            ' whole ID list has been read by then.
            wData.CloseDataReader()

            tmpCol = GetContactList(tmpTempCol)

        Catch ex As Exception
            Throw ex
        Finally
            wData.Dispose()
        End Try

        Return tmpCol
    End Function
    ''' <summary>
    ''' Returns a list of valid objects given a list of valid primary keys.
    ''' </summary>
    ''' <remarks>
    ''' For best results, call this method with a list of unique primary keys. Bad data such as an invalid 
    ''' key or a key to a non-existing item will be ignored.
    ''' </remarks>
    Public Function GetContactList(ByVal ContactIds As List(Of Integer)) As List(Of WC_Contact)
        Dim tmpCol As New List(Of WC_Contact)
        Dim wData As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty ID list returns an empty result without any query, so no In clause is ever
            ' sent with nothing in it.
            If ContactIds.Count > 0 Then
                ' The left outer join keeps contacts with no matching profile, and ISNULL gives
                ' them an empty ProfileName. There is no Order By, so rows come back in the
                ' database's order rather than the order of ContactIds, and an ID with no row
                ' simply yields nothing.
                Dim SQL As String = "Select Contact.*, ProfileName = ISNULL(Profile.ReportName, '') From Contact Left Outer Join Profile On Contact.ProfileID = Profile.ProfileID Where ContactId in " & "(" & WC_ListHelper.ConvertListToCommaSeperatedString(ContactIds, False) & ")"

                wData.OpenDataReader(SQL)
                While wData.DataReader.Read
                    Dim tmpObj As New WC_Contact()
                    MapDataReaderToObject(wData.DataReader, tmpObj)
                    ' Called after mapping, so the values just read, not the constructor defaults,
                    ' become the object's recorded original values.
                    tmpObj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    tmpCol.Add(tmpObj)
                End While
                wData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            wData.Dispose()
        End Try

        Return tmpCol
    End Function
    ''' <summary>
    ''' Never returns Nothing: a ContactId of 0 or below, or an ID with no row, yields a new blank
    ''' WC_Contact, so callers must inspect the returned object instead of testing for Nothing.
    ''' </summary>
    Public Function GetContact(ByVal ContactId As Integer) As WC_Contact
        Dim tmpObj As New WC_Contact
        Try
            If ContactId > 0 Then
                Dim tmpCol As New List(Of WC_Contact)
                Dim tmpTempCol As New List(Of Integer)
                tmpTempCol.Add(ContactId)
                tmpCol = GetContactList(tmpTempCol)
                If tmpCol.Count > 0 Then
                    tmpObj = tmpCol(0)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return tmpObj
    End Function

    Public Function GetRecentContactList(ByVal UserNum As Integer, ByVal TopN As Integer) As List(Of WC_Contact)
        Dim tmpCol As New List(Of WC_Contact)
        Dim tmpTempCol As New List(Of Integer)
        Dim wData As WC_Data = InitializeDataAccessLayer()

        Try

            ' TopN is concatenated into the text, so a TopN of 0 returns no rows. The ChangedBy <>
            ' '' test pairs with the fallback below: if GetUserName gives Nothing, the parameter
            ' becomes '' and the two conditions together match nothing. An unknown user therefore
            ' gets an empty list rather than every contact with a blank ChangedBy.
            Dim SQL As String = "Select Top " & TopN.ToString & " cast(ContactID as int) From Contact Where ChangedBy <> '' AND ChangedBy = @ChangedBy Order By ContactDate DESC"
            ' The parameter is declared and then given its value, both before OpenDataReader sends
            ' the command.
            wData.AddParameterToSQLCommand("@ChangedBy", SqlDbType.NVarChar)
            wData.SetSQLCommandParameterValue("@ChangedBy", If(WC_UserManager.GetUserName(UserNum), ""))
            wData.OpenDataReader(SQL)
            While wData.DataReader.Read
                tmpTempCol.Add(wData.DataReader.GetInt32(0))
            End While
            wData.CloseDataReader()

            ' The IDs arrive newest first, but GetContactList has no Order By, so the final list
            ' is not guaranteed to follow ContactDate.
            tmpCol = GetContactList(tmpTempCol)

        Catch ex As Exception
            Throw ex
        Finally
            wData.Dispose()
        End Try

        Return tmpCol
    End Function
    Public Function GetContactsForProfileID(ByVal ProfileID As Integer) As List(Of WC_Contact)
        Dim tmpCol As New List(Of WC_Contact)
        Dim tmpTempCol As New List(Of Integer)
        Dim wData As WC_Data = InitializeDataAccessLayer()

        Try

            Dim SQL As String = "Select ContactID From Contact Where ProfileID = " & ProfileID.ToString
            wData.OpenDataReader(SQL)
            While wData.DataReader.Read
                ' Item(0) returns an Object that Visual Basic converts to Integer as it is added,
                ' so unlike the other ID readers this SQL has no cast; a value outside the Integer
                ' range would throw here.
                tmpTempCol.Add(wData.DataReader.Item(0))
            End While
            wData.CloseDataReader()

            ' This repeats the empty check inside GetContactList; with no IDs, the new empty list
            ' is returned.
            If tmpTempCol.Count > 0 Then
                tmpCol = GetContactList(tmpTempCol)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            wData.Dispose()
        End Try

        Return tmpCol
    End Function

    ''' <summary>
    ''' Reads full rows in one query, newest ContactDate first, instead of going through
    ''' GetContactList.
    ''' </summary>
    Public Function GetTopContactsForProfileID(ByVal ProfileID As Integer, ByVal TopCount As Integer) As List(Of WC_Contact)
        Dim tmpCol As New List(Of WC_Contact)
        ' A TopCount of 0 or less returns an empty list before any data layer is created, so no
        ' Top clause with such a count is ever sent.
        If TopCount <= 0 Then
            Return tmpCol
        End If
        Dim wData As WC_Data = InitializeDataAccessLayer()

        Try

            ' Select * carries no ProfileName column, so the mapper leaves ProfileName at its
            ' default on these objects, unlike objects from GetContactList. ProfileID is sent as a
            ' BigInt parameter, while TopCount is concatenated into the text.
            Dim SQL As String = "Select Top " & TopCount.ToString & " * From Contact Where ProfileID = @ProfileId Order By ContactDate DESC"
            wData.AddParameterToSQLCommand("@ProfileId", SqlDbType.BigInt)
            wData.SetSQLCommandParameterValue("@ProfileId", ProfileID)
            wData.OpenDataReader(SQL)

            While wData.DataReader.Read
                Dim obj As New WC_Contact
                MapDataReaderToObject(wData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                tmpCol.Add(obj)
            End While
            wData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            wData.Dispose()
        End Try

        Return tmpCol
    End Function

#End Region

#Region " Miscellaneous "
    ''' <summary>
    ''' Retrieves the ProfileID of a contact record.
    ''' </summary>
    ''' <param name="ContactID">the contactID of the record in question.</param>
    ''' <returns>The corresponding profileID of the contact record.</returns>
    Public Function GetProfileIDFromContactID(ByVal ContactID As Integer) As Integer
        Dim tmpID As Integer = 0
        Try
            Dim SQL As String = "Select ProfileID From Contact Where ContactId = " & ContactID.ToString
            Dim wData As New WC_Data()
            ' A single scalar query on a data layer made for this call; NumberType tells
            ' ExecuteScalarCommand what kind of value to return, and that value is converted to
            ' Integer on assignment.
            tmpID = wData.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType)
            wData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return tmpID
    End Function

#End Region

#Region " Map Methods "
    ''' <summary>
    ''' Copies each Contact column the reader actually contains onto obj and skips the rest, so one
    ''' mapper serves both the Select * queries and the joined query that adds ProfileName.
    ''' Properties whose column is absent keep their existing values. ContactId is passed through
    ''' CDec before it is assigned.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_Contact)
        If WC_Data.DataReaderHasColumn("ContactId", DataReader) = True Then
            obj.ContactId = CDec(WC_Data.GetDataReaderItemValue("ContactId", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True Then
            obj.ProfileId = WC_Data.GetDataReaderItemValue("ProfileId", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ContactDate", DataReader) = True Then
            obj.ContactDate = WC_Data.GetDataReaderItemValue("ContactDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ContactType", DataReader) = True Then
            obj.ContactType = WC_Data.GetDataReaderItemValue("ContactType", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ReminderDate", DataReader) = True Then
            obj.ReminderDate = WC_Data.GetDataReaderItemValue("ReminderDate", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("TalkedWith", DataReader) = True Then
            obj.TalkedWith = WC_Data.GetDataReaderItemValue("TalkedWith", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Contactee", DataReader) = True Then
            obj.Contactee = WC_Data.GetDataReaderItemValue("Contactee", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ContacteeUserNum", DataReader) = True Then
            obj.ContacteeUserNum = WC_Data.GetDataReaderItemValue("ContacteeUserNum", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Subject", DataReader) = True Then
            obj.Subject = WC_Data.GetDataReaderItemValue("Subject", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Hours", DataReader) = True Then
            obj.Hours = WC_Data.GetDataReaderItemValue("Hours", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("MessageID", DataReader) = True Then
            obj.MessageID = WC_Data.GetDataReaderItemValue("MessageID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then
            obj.SalesID = WC_Data.GetDataReaderItemValue("SalesID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("TaskID", DataReader) = True Then
            obj.TaskID = WC_Data.GetDataReaderItemValue("TaskID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("TalkedWithEmail", DataReader) = True Then
            obj.TalkedWithEmail = WC_Data.GetDataReaderItemValue("TalkedWithEmail", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ContacteeEmail", DataReader) = True Then
            obj.ContacteeEmail = WC_Data.GetDataReaderItemValue("ContacteeEmail", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("IsPublic", DataReader) = True Then
            obj.IsPublic = WC_Data.GetDataReaderItemValue("IsPublic", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then
            obj.ProjectID = WC_Data.GetDataReaderItemValue("ProjectID", DataReader)
        End If

        ' ProfileName exists only in GetContactList's joined query, where ISNULL has already
        ' turned a missing profile into an empty string.
        If WC_Data.DataReaderHasColumn("ProfileName", DataReader) = True Then
            obj.ProfileName = WC_Data.GetDataReaderItemValue("ProfileName", DataReader)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same column-by-column mapping as MapDataReaderToObject but reads from a DataRow,
    ''' always taking the Current version, so edits made to the row and not yet accepted are what
    ''' obj receives.
    ''' </summary>
    Public Shared Sub MapDataRowToObject(ByVal row As DataRow, ByVal obj As WC_Contact)
        If WC_Data.DataRowHasColumn("ContactId", row) = True Then
            ' ContactId goes through CDec here as well, matching the reader mapper.
            obj.ContactId = CDec(WC_Data.GetDataRowItemValue("ContactId", row, DataRowVersion.Current))
        End If

        If WC_Data.DataRowHasColumn("ProfileId", row) = True Then
            obj.ProfileId = WC_Data.GetDataRowItemValue("ProfileId", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ContactDate", row) = True Then
            obj.ContactDate = WC_Data.GetDataRowItemValue("ContactDate", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ContactType", row) = True Then
            obj.ContactType = WC_Data.GetDataRowItemValue("ContactType", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("Descr", row) = True Then
            obj.Descr = WC_Data.GetDataRowItemValue("Descr", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("DateCreated", row) = True Then
            obj.DateCreated = WC_Data.GetDataRowItemValue("DateCreated", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("DateChanged", row) = True Then
            obj.DateChanged = WC_Data.GetDataRowItemValue("DateChanged", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ReminderDate", row) = True Then
            obj.ReminderDate = WC_Data.GetDataRowItemValue("ReminderDate", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("TalkedWith", row) = True Then
            obj.TalkedWith = WC_Data.GetDataRowItemValue("TalkedWith", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("Contactee", row) = True Then
            obj.Contactee = WC_Data.GetDataRowItemValue("Contactee", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ContacteeUserNum", row) = True Then
            obj.ContacteeUserNum = WC_Data.GetDataRowItemValue("ContacteeUserNum", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("Subject", row) = True Then
            obj.Subject = WC_Data.GetDataRowItemValue("Subject", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("Hours", row) = True Then
            obj.Hours = WC_Data.GetDataRowItemValue("Hours", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ChangedBy", row) = True Then
            obj.ChangedBy = WC_Data.GetDataRowItemValue("ChangedBy", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("MessageID", row) = True Then
            obj.MessageID = WC_Data.GetDataRowItemValue("MessageID", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("SalesID", row) = True Then
            obj.SalesID = WC_Data.GetDataRowItemValue("SalesID", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("TaskID", row) = True Then
            obj.TaskID = WC_Data.GetDataRowItemValue("TaskID", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("TalkedWithEmail", row) = True Then
            obj.TalkedWithEmail = WC_Data.GetDataRowItemValue("TalkedWithEmail", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ContacteeEmail", row) = True Then
            obj.ContacteeEmail = WC_Data.GetDataRowItemValue("ContacteeEmail", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("IsPublic", row) = True Then
            obj.IsPublic = WC_Data.GetDataRowItemValue("IsPublic", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ProjectID", row) = True Then
            obj.ProjectID = WC_Data.GetDataRowItemValue("ProjectID", row, DataRowVersion.Current)
        End If

        If WC_Data.DataRowHasColumn("ProfileName", row) = True Then
            obj.ProfileName = WC_Data.GetDataRowItemValue("ProfileName", row, DataRowVersion.Current)
        End If
    End Sub


#End Region
End Class
