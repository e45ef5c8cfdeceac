''' <summary>
''' Stores committee-member records in the CommitteeMember table and reads them back. Insert, Update
''' and Delete each build a literal SQL statement from the object's fields and run it through a new
''' data-access object. When the inherited TransactionConnection is set, they run it inside the
''' inherited transaction. Save is what sets those two members: it opens one connection and
''' transaction, sends each object in the list to Insert, Update or Delete by its collection state,
''' and then commits. The three Get functions run SELECT * queries and pass each row to
''' MapDataReaderToObject, so a new column needs matching lines there, in Insert and in Update.
''' </summary>
Public Class WC_CommitteeMemberManager
    Inherits WC_DataManagerBase


    ''' <summary>
    ''' Stamps both audit dates and the current user before the SQL is built, so the caller's
    ''' DateCreated and DateChanged are overwritten and the values written are the ones left on the
    ''' object afterwards.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_CommitteeMember)
        ' Converting Now to its default string form and back with CDate drops fractions of a
        ' second, so only whole seconds are stored.
        obj.DateCreated = CDate(DateTime.Now.ToString())
        obj.DateChanged = CDate(DateTime.Now.ToString())
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            ' Numeric keys go in as plain ToString text, and every other field passes through a
            ' WC_Data helper. Each string is given its own length limit: 150 for Title and the
            ' Custom fields, 50 for ChangedBy, and the largest limit for Notes. The column list
            ' and the VALUES list must stay in the same order, with 17 entries each.
            ' CommitteeMemberID is left out because its value comes back from the insert.
            Dim v_SqlStatement As String = "Insert Into CommitteeMember(" & _
                                "CommitteeID, " & _
                                "ProfileID, " & _
                                "OrgProfileID, " & _
                                "Title, " & _
                                "MemberSince, " & _
                                "Active, " & _
                                "DateInactive, " & _
                                "Notes, " & _
                                "DateCreated, " & _
                                "DateChanged, " & _
                                "ChangedBy, " & _
                                "TermExpires, " & _
                                "Custom1, " & _
                                "Custom2, " & _
                                "Custom3, " & _
                                "Custom4, " & _
                                "Custom5)" & _
                           "VALUES(" & _
                                obj.CommitteeID.ToString() & ", " & obj.ProfileID.ToString() & ", " & obj.OrgProfileID.ToString() & ", " & _
                                WC_Data.GetStringSQLValue(obj.Title, 150) & ", " & _
                                WC_Data.GetDateSQLValue(obj.MemberSince) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.Active) & ", " & _
                                WC_Data.GetDateSQLValue(obj.DateInactive) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Notes, 1073741823) & ", " & _
                                WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                                WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & _
                                WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " & _
                                WC_Data.GetDateSQLValue(obj.TermExpires) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Custom1, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Custom2, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Custom3, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Custom4, 150) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Custom5, 150) & ")"

            Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
            If (Not TransactionConnection Is Nothing) Then
                ' Inside a Save the command joins the shared connection and transaction, so it
                ' commits or rolls back with the rest of the batch. The return value becomes the
                ' new CommitteeMemberID. Once it is nonzero, a later Save no longer forces the
                ' object to Added.
                obj.CommitteeMemberID = v_DataAccessLayer.ExecuteInsertCommand(v_SqlStatement, TransactionConnection, TransactionObject)
            Else
                ' With no transaction set on this manager, both arguments are passed as Nothing.
                obj.CommitteeMemberID = v_DataAccessLayer.ExecuteInsertCommand(v_SqlStatement, Nothing, Nothing)
            End If
            v_DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only DateChanged and ChangedBy are stamped here. DateCreated is written back from the object
    ''' as it stands, so the object must carry the loaded value, such as one filled by
    ''' MapDataReaderToObject, or the stored creation date is replaced.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_CommitteeMember)
        obj.DateChanged = CDate(DateTime.Now.ToString())
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Try
            ' Every column except the key is rewritten, not just the changed ones. The WHERE
            ' clause matches on CommitteeMemberID alone, so an object whose ID matches no row
            ' changes nothing.
            Dim v_SqlStatement As String = "Update CommitteeMember Set " & _
                            "CommitteeID = " & obj.CommitteeID.ToString() & ", " & _
                            "ProfileID = " & obj.ProfileID.ToString() & ", " & _
                            "OrgProfileID = " & obj.OrgProfileID.ToString() & ", " & _
                            "Title = " & WC_Data.GetStringSQLValue(obj.Title, 150) & ", " & _
                            "MemberSince = " & WC_Data.GetDateSQLValue(obj.MemberSince) & ", " & _
                            "Active = " & WC_Data.GetBooleanSQLValue(obj.Active) & ", " & _
                            "DateInactive = " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", " & _
                            "Notes = " & WC_Data.GetStringSQLValue(obj.Notes, 1073741823) & ", " & _
                            "DateCreated = " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                            "DateChanged = " & WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & _
                            "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " & _
                            "TermExpires = " & WC_Data.GetDateSQLValue(obj.TermExpires) & ", " & _
                            "Custom1 = " & WC_Data.GetStringSQLValue(obj.Custom1, 150) & ", " & _
                            "Custom2 = " & WC_Data.GetStringSQLValue(obj.Custom2, 150) & ", " & _
                            "Custom3 = " & WC_Data.GetStringSQLValue(obj.Custom3, 150) & ", " & _
                            "Custom4 = " & WC_Data.GetStringSQLValue(obj.Custom4, 150) & ", " & _
                            "Custom5 = " & WC_Data.GetStringSQLValue(obj.Custom5, 150) & _
                        " Where CommitteeMemberID = " & obj.CommitteeMemberID.ToString()

            Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
            If (Not TransactionConnection Is Nothing) Then
                ' Same routing as in Insert: inside a Save the update shares the batch
                ' transaction.
                v_DataAccessLayer.ExecuteUpdateCommand(v_SqlStatement, TransactionConnection, TransactionObject)
            Else
                v_DataAccessLayer.ExecuteUpdateCommand(v_SqlStatement, Nothing, Nothing)
            End If
            v_DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_CommitteeMember)
        Try
            ' Only CommitteeMemberID is used; every other field on obj is ignored.
            Dim v_SqlStatement As String = "Delete From CommitteeMember Where CommitteeMemberID = " & obj.CommitteeMemberID.ToString()
            Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
            If (Not TransactionConnection Is Nothing) Then
                v_DataAccessLayer.ExecuteDeleteCommand(v_SqlStatement, TransactionConnection, TransactionObject)
            Else
                v_DataAccessLayer.ExecuteDeleteCommand(v_SqlStatement, Nothing, Nothing)
            End If
            v_DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_CommitteeMember))
        Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
        ' BeginTransaction requires an open connection, so it is opened explicitly here and stays
        ' open for every command in the loop.
        v_DataAccessLayer.Connection.Open()
        ' ReadUncommitted is the isolation level for the whole batch.
        Dim v_Transaction As SqlClient.SqlTransaction = _
                v_DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' Setting these inherited members is what makes Insert, Update and Delete pass the
            ' transaction instead of Nothing, so they must be assigned before the loop starts.
            TransactionConnection = v_DataAccessLayer.Connection
            TransactionObject = v_Transaction
            For Each objBase As WelviNo.WC_CommitteeMember In objCollection
                ' An ID of 0 means the row has never been stored, so the object is forced to Added
                ' whatever state it had. For example, an object marked Modified with ID 0 is
                ' inserted rather than updated.
                If objBase.CommitteeMemberID = 0 Then
                    objBase.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' A state other than Added, Modified or Removed, such as Unchanged, matches no
                ' case and sends nothing to the database.
                Select Case objBase.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(objBase)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(objBase)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(objBase)
                End Select
            Next
            ' The commit comes before the state reset, so objects are marked Unchanged only after
            ' all their statements are committed. A failure on any item skips the reset, and the
            ' states stay as they were apart from those forced to Added. Removed objects stay in
            ' the list and are also marked Unchanged, so a second Save does not delete them again.
            v_Transaction.Commit()
            For Each objBase As WelviNo.WC_CommitteeMember In objCollection
                objBase.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' On any failure the transaction and the exception are passed together to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(v_Transaction, ex)
        Finally
            ' Disposal sits in Finally so that it runs on both the commit path and the failure
            ' path.
            v_DataAccessLayer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty list without querying when no IDs are given. Otherwise it returns one
    ''' object per matching row, and an ID that has no row is simply absent. Duplicate IDs in the
    ''' input do not duplicate rows, because IN matches each row once.
    ''' </summary>
    Public Function GetCommitteeMemberList(ByVal CommitteeMemberIDs As List(Of Integer)) As List(Of WelviNo.WC_CommitteeMember)
        Dim oList As New List(Of WelviNo.WC_CommitteeMember)
        Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
        Try
            If CommitteeMemberIDs.Count > 0 Then
                ' The IDs are joined into one IN list, so the whole request costs a single query
                ' whatever the list's length.
                Dim v_SqlStatement As String = "Select * From CommitteeMember Where CommitteeMemberID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CommitteeMemberIDs, False) & ")"
                v_DataAccessLayer.OpenDataReader(v_SqlStatement, CommandType.Text, Nothing)
                While (v_DataAccessLayer.DataReader.Read())
                    Dim obj As New WelviNo.WC_CommitteeMember()
                    Me.MapDataReaderToObject(v_DataAccessLayer.DataReader, obj)
                    ' Runs after mapping, so the values recorded as the object's originals are the
                    ' ones just read from the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oList.Add(obj)
                End While
                ' The reader is closed inside the If, so it is only closed when it was actually
                ' opened.
                v_DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            v_DataAccessLayer.Dispose()
        End Try
        Return oList
    End Function
    ''' <summary>
    ''' A ProfileID of 0 returns an empty list with no query. Any other value returns every
    ''' CommitteeMember row carrying that profile.
    ''' </summary>
    Public Function GetCommitteeListByProfileID(ByVal ProfileID As Integer) As List(Of WelviNo.WC_CommitteeMember)
        Dim oList As New List(Of WelviNo.WC_CommitteeMember)
        Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
        Try

            If ProfileID <> 0 Then
                Dim v_SqlStatement As String = "Select * From CommitteeMember Where ProfileID = " & ProfileID.ToString()
                v_DataAccessLayer.OpenDataReader(v_SqlStatement, CommandType.Text, Nothing)
                While (v_DataAccessLayer.DataReader.Read())
                    Dim obj As New WelviNo.WC_CommitteeMember()
                    Me.MapDataReaderToObject(v_DataAccessLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oList.Add(obj)
                End While
                v_DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex

        Finally
            v_DataAccessLayer.Dispose()

        End Try
        Return oList
    End Function
    ''' <summary>
    ''' Works like the single-profile lookup but for several profiles in one IN query. An empty list
    ''' returns no rows without touching the database.
    ''' </summary>
    Public Function GetCommitteeListByProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WelviNo.WC_CommitteeMember)
        Dim oList As New List(Of WelviNo.WC_CommitteeMember)
        Dim v_DataAccessLayer As WC_Data = Me.InitializeDataAccessLayer()
        Try
            If ProfileIDs.Count > 0 Then
                Dim v_SqlStatement As String = "Select * From CommitteeMember Where ProfileID in (" & _
                                             WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                v_DataAccessLayer.OpenDataReader(v_SqlStatement, CommandType.Text, Nothing)
                While (v_DataAccessLayer.DataReader.Read())
                    Dim obj As New WelviNo.WC_CommitteeMember()
                    Me.MapDataReaderToObject(v_DataAccessLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oList.Add(obj)
                End While
                v_DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            v_DataAccessLayer.Dispose()
        End Try
        Return oList
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has a column of that name, so a narrower SELECT
    ''' leaves the other properties at whatever obj already held. The Get functions here use SELECT
    ''' *, so they fill every mapped property.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_CommitteeMember)
        ' The CommitteeMemberID read here is the key that Update and Delete later use in their
        ' WHERE clauses, and that Save checks against 0.
        If WC_Data.DataReaderHasColumn("CommitteeMemberID", DataReader) = True Then obj.CommitteeMemberID = CType(WC_Data.GetDataReaderItemValue("CommitteeMemberID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("CommitteeID", DataReader) = True Then obj.CommitteeID = CType(WC_Data.GetDataReaderItemValue("CommitteeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("OrgProfileID", DataReader) = True Then obj.OrgProfileID = CType(WC_Data.GetDataReaderItemValue("OrgProfileID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.Title = CType(WC_Data.GetDataReaderItemValue("Title", DataReader), String)
        If WC_Data.DataReaderHasColumn("MemberSince", DataReader) = True Then obj.MemberSince = CType(WC_Data.GetDataReaderItemValue("MemberSince", DataReader), Date)
        If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then obj.Active = CType(WC_Data.GetDataReaderItemValue("Active", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("DateInactive", DataReader) = True Then obj.DateInactive = CType(WC_Data.GetDataReaderItemValue("DateInactive", DataReader), Date)
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = CType(WC_Data.GetDataReaderItemValue("Notes", DataReader), String)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = CType(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader), String)
        If WC_Data.DataReaderHasColumn("TermExpires", DataReader) = True Then obj.TermExpires = CType(WC_Data.GetDataReaderItemValue("TermExpires", DataReader), Date)
        If WC_Data.DataReaderHasColumn("Custom1", DataReader) = True Then obj.Custom1 = CType(WC_Data.GetDataReaderItemValue("Custom1", DataReader), String)
        If WC_Data.DataReaderHasColumn("Custom2", DataReader) = True Then obj.Custom2 = CType(WC_Data.GetDataReaderItemValue("Custom2", DataReader), String)
        If WC_Data.DataReaderHasColumn("Custom3", DataReader) = True Then obj.Custom3 = CType(WC_Data.GetDataReaderItemValue("Custom3", DataReader), String)
        If WC_Data.DataReaderHasColumn("Custom4", DataReader) = True Then obj.Custom4 = CType(WC_Data.GetDataReaderItemValue("Custom4", DataReader), String)
        If WC_Data.DataReaderHasColumn("Custom5", DataReader) = True Then obj.Custom5 = CType(WC_Data.GetDataReaderItemValue("Custom5", DataReader), String)
    End Sub
End Class
