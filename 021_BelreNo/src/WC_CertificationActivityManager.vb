''' <summary>
''' Reads and writes CertificationActivity rows for WC_CertificationActivity objects, building SQL
''' text run through a WC_Data from the inherited InitializeDataAccessLayer. Insert, Update and the
''' three Delete overloads (by object, by one EventAttendeeID, by a list of them) take an optional
''' connection and transaction. Save opens a connection and transaction, stores them in the
''' inherited TransactionConnection and TransactionObject, picks each object's operation from its
''' ObjectCollectionState, commits, then marks all objects UnChanged. Reads select by activity IDs
''' or by attendee IDs and fill each object through MapDataReaderToObject. Each object then records
''' its mapped values as originals, so later edits can be detected.
''' </summary>
Public Class WC_CertificationActivityManager
    Inherits WC_DataManagerBase


    Public Sub New()
        MyBase.New()
    End Sub
#Region " Methods "

#Region " Save Methods "

    Public Sub Insert(ByVal obj As WelviNo.WC_CertificationActivity, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        
        Try
            Dim SQLStatement As String
            ' IDs, ActivityType and CEUs are appended as their ToString text, and ActivityDate
            ' goes through GetDateSQLValue rather than the WithTime helper. IRSProgramNumber goes
            ' through the string helper with 512 as its second argument. Unlike credit types, no
            ' audit fields are set here.
            SQLStatement = "Insert Into CertificationActivity(ProfileCertificationTypeID, ProfileId, ActivityType, ActivityDate, CECreditTypeID, CEUs, CertificationActivitySourceID, EventAttendeeID, IRSProgramNumber)VALUES(" & obj.ProfileCertificationTypeID.ToString & ", " & obj.ProfileId.ToString & ", " & obj.ActivityType.ToString & ", " & WC_Data.GetDateSQLValue(obj.ActivityDate) & ", " & obj.CECreditTypeID.ToString & ", " & obj.CEUs.ToString & ", " & obj.CertificationActivitySourceID.ToString & ", " & obj.EventAttendeeID.ToString & ", " & WC_Data.GetStringSQLValue(obj.IRSProgramNumber, 512) & ")"
            ' A new data object is made for this call and disposed at the end of the Try block.
            Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()

            If (TransactionConnection IsNot Nothing) Then
                ' The value returned by ExecuteInsertCommand becomes CertificationActivityID. This
                ' replaces the 0 that Save reads as "not yet inserted".
                obj.CertificationActivityID = DataAccessObject.ExecuteInsertCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                obj.CertificationActivityID = DataAccessObject.ExecuteInsertCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()

        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_CertificationActivity, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        
        Try
            Dim SQLStatement As String
            ' Every column except the key is rewritten from the object. The row is picked only by
            ' CertificationActivityID.
            SQLStatement = "Update CertificationActivity Set ProfileCertificationTypeID = " & obj.ProfileCertificationTypeID.ToString & ", ProfileId = " & obj.ProfileId.ToString & ", ActivityType = " & obj.ActivityType.ToString & ", ActivityDate = " & WC_Data.GetDateSQLValue(obj.ActivityDate) & ", CECreditTypeID = " & obj.CECreditTypeID.ToString & ", CEUs = " & obj.CEUs.ToString & ", CertificationActivitySourceID = " & obj.CertificationActivitySourceID.ToString & ", EventAttendeeID = " & obj.EventAttendeeID.ToString & ", IRSProgramNumber = " & WC_Data.GetStringSQLValue(obj.IRSProgramNumber, 512) & " Where CertificationActivityID = " & obj.CertificationActivityID.ToString
            Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()

            ' With a connection, the update runs in the caller's transaction. Without one, WC_Data
            ' gets Nothing for both.
            If (TransactionConnection IsNot Nothing) Then
                DataAccessObject.ExecuteUpdateCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteUpdateCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_CertificationActivity, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SQLStatement As String
            ' Removes the single row whose key matches the object. Other activities with the same
            ' EventAttendeeID are kept.
            SQLStatement = "Delete From CertificationActivity Where CertificationActivityID = " & obj.CertificationActivityID.ToString
            Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()
            
            If (TransactionConnection IsNot Nothing) Then
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Removes every activity tied to one event attendee. This may be no rows or several, since
    ''' EventAttendeeID is not the key.
    ''' </summary>
    Public Sub Delete(EventAttendeeID As Integer, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim SQLStatement As String
            SQLStatement = "Delete From CertificationActivity Where EventAttendeeID = " & EventAttendeeID.ToString
            Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()

            If (TransactionConnection IsNot Nothing) Then
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the activities for several attendees in one statement instead of one call each. The
    ''' IDs become the IN list through ConvertListOfIntegerToCSV.
    ''' </summary>
    Public Sub Delete(EventAttendeeIDs As List(Of Integer), Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try

            Dim SQLStatement As String
            SQLStatement = "Delete From CertificationActivity Where EventAttendeeID in (" & WC_ListHelper.ConvertListOfIntegerToCSV(EventAttendeeIDs) & ")"
            Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()

            If (TransactionConnection IsNot Nothing) Then
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteDeleteCommand(SQLStatement, Nothing, Nothing)
            End If

            DataAccessObject.Dispose()

        Catch ex As Exception
            Throw ex
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Walks the list once, choosing Insert, Update or Delete for each object. It commits, and only
    ''' then sets every object to UnChanged. If anything throws, the transaction and exception go to
    ''' WC_SQLTransaction.RollBackTransaction.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WelviNo.WC_CertificationActivity))

        Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()

        ' The connection must be open before BeginTransaction can be called on it.
        DataAccessObject.Connection.Open()

        Dim currentTransaction = DataAccessObject.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try

            ' The open connection and its transaction are kept in the inherited
            ' TransactionConnection and TransactionObject members for the rest of the call.
            TransactionConnection = DataAccessObject.Connection
            TransactionObject = currentTransaction

            For Each obj As WelviNo.WC_CertificationActivity In objCollection

                ' An ID of 0 means the row was never inserted, so the state is forced to Added
                ' whatever it was before.
                If obj.CertificationActivityID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects that are UnChanged, or in any state not listed, are skipped.
                Select Case obj.ObjectCollectionState

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)

                End Select

            Next

            'Commit the object changes

            currentTransaction.Commit()

            'Set all the objects state to unchanged

            For Each obj In objCollection
                ' Runs only after Commit. Removed objects stay in the list, now marked UnChanged.
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.UnChanged
            Next

        Catch ex As Exception
            'Roll back the transaction and error will be logged
            WC_SQLTransaction.RollBackTransaction(currentTransaction, ex)
        Finally
            'Close the connection
            DataAccessObject.Dispose()
        End Try

    End Sub


#End Region

#Region " Get Methods "

    ''' <summary>
    ''' An empty ID list returns an empty list with no query, since "in ()" is not valid SQL. No
    ''' ORDER BY is used.
    ''' </summary>
    Public Function GetCertificationActivityList(CertificationActivityIDs As List(Of Integer)) As List(Of WelviNo.WC_CertificationActivity)
        Dim objCollection As New List(Of WelviNo.WC_CertificationActivity)
        Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()
        Try
            If (CertificationActivityIDs.Count > 0) Then
                Dim SQLStatement As String = "Select * From CertificationActivity Where CertificationActivityID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CertificationActivityIDs, False) & ")"
                DataAccessObject.OpenDataReader(SQLStatement, CommandType.Text, Nothing)
                While DataAccessObject.DataReader.Read
                    Dim obj As New WelviNo.WC_CertificationActivity
                    MapDataReaderToObject(DataAccessObject.DataReader, obj)
                    ' Recording the loaded values as originals lets later edits be detected
                    ' against the database copy.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataAccessObject.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Same flow as GetCertificationActivityList, but filters on EventAttendeeID, so one attendee
    ''' can bring back several activities.
    ''' </summary>
    Public Function GetCertificationActivityListByAttendeeIDs(AttendeeIDs As List(Of Integer)) As List(Of WelviNo.WC_CertificationActivity)
        Dim objCollection As New List(Of WelviNo.WC_CertificationActivity)
        Dim DataAccessObject As WC_Data = InitializeDataAccessLayer()
        Try
            If (AttendeeIDs.Count > 0) Then
                Dim SQLStatement As String = "Select * From CertificationActivity Where EventAttendeeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AttendeeIDs, False) & ")"
                DataAccessObject.OpenDataReader(SQLStatement, CommandType.Text, Nothing)
                While DataAccessObject.DataReader.Read
                    Dim obj As New WelviNo.WC_CertificationActivity
                    MapDataReaderToObject(DataAccessObject.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataAccessObject.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a partial SELECT leaves the
    ''' rest untouched. This version is an instance method, unlike the Shared one for credit types.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WelviNo.WC_CertificationActivity)
        If (WC_Data.DataReaderHasColumn("CertificationActivityID", DataReader) = True) Then
            obj.CertificationActivityID = CInt(WC_Data.GetDataReaderItemValue("CertificationActivityID", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("ProfileCertificationTypeID", DataReader) = True) Then
            obj.ProfileCertificationTypeID = CInt(WC_Data.GetDataReaderItemValue("ProfileCertificationTypeID", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True) Then
            obj.ProfileId = CInt(WC_Data.GetDataReaderItemValue("ProfileId", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("ActivityType", DataReader) = True) Then
            obj.ActivityType = CInt(WC_Data.GetDataReaderItemValue("ActivityType", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("ActivityDate", DataReader) = True) Then
            obj.ActivityDate = CDate(WC_Data.GetDataReaderItemValue("ActivityDate", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("CECreditTypeID", DataReader) = True) Then
            obj.CECreditTypeID = CInt(WC_Data.GetDataReaderItemValue("CECreditTypeID", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("CEUs", DataReader) = True) Then
            obj.CEUs = Convert.ToDouble(CDec(WC_Data.GetDataReaderItemValue("CEUs", DataReader)))
        End If
        If (WC_Data.DataReaderHasColumn("CertificationActivitySourceID", DataReader) = True) Then
            obj.CertificationActivitySourceID = CInt(WC_Data.GetDataReaderItemValue("CertificationActivitySourceID", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("EventAttendeeID", DataReader) = True) Then
            obj.EventAttendeeID = CInt(WC_Data.GetDataReaderItemValue("EventAttendeeID", DataReader))
        End If
        If (WC_Data.DataReaderHasColumn("IRSProgramNumber", DataReader) = True) Then
            obj.IRSProgramNumber = CStr(WC_Data.GetDataReaderItemValue("IRSProgramNumber", DataReader))
        End If
    End Sub

#End Region

#End Region

End Class
