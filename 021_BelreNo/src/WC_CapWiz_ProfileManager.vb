' Maps WC_CapWiz_Profile objects to and from the CapWiz_Profiles table by building SQL text and
' passing it to a WC_Data object. Insert, Update and Delete each take an optional connection and
' transaction. Save uses these to apply a whole list of changes in one transaction, choosing the
' operation from each object's collection state and committing before it marks the objects
' Unchanged. The readers share MapDataReaderToObject, which copies only the columns the reader
' actually holds, and each loaded object has its current values recorded as originals right after
' mapping. Each command and query method creates and disposes its own WC_Data; inside Save the
' single-row methods still do so, but they execute on Save's open connection and transaction.
Imports System.Data.SqlClient

Public Class WC_CapWiz_ProfileManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Writes one new row and stores the value ExecuteInsertCommand returns in obj.ID. After a
    ''' Save, the object therefore no longer has ID 0 and will not be forced back to Added.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_CapWiz_Profile, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            ' A date below the cutoff, such as an unset Date holding 1/1/0001, is replaced with
            ' today's date. Going through ToShortDateString and back to Date drops the time, so
            ' the stored value is today at midnight.
            If obj.last_update < CDate("1/2/1900") Then		'This is the minimum date allow in SQL
                obj.last_update = System.DateTime.Now.ToShortDateString
            End If

            ' The column order in the insert list must match the value order below. ProfileID and
            ' capwiz_id are integers written unquoted, while text and dates go through the WC_Data
            ' helpers, with 50 passed for subscription_status and 10 for each district.
            Dim sql As String = "Insert Into CapWiz_Profiles(ProfileID, capwiz_id, subscription_status, federal_district, state_district_upper, state_district_lower, state_district_lower2, state_district_lower3, last_update, federal_district_upper, federal_district_upper2" & _
            ")VALUES(" & _
            obj.ProfileID.ToString & ", " & _
            obj.capwiz_id.ToString & ", " & _
            WC_Data.GetStringSQLValue(obj.subscription_status, 50) & ", " & _
            WC_Data.GetStringSQLValue(obj.federal_district, 10) & ", " & _
            WC_Data.GetStringSQLValue(obj.state_district_upper, 10) & ", " & _
            WC_Data.GetStringSQLValue(obj.state_district_lower, 10) & ", " & _
            WC_Data.GetStringSQLValue(obj.state_district_lower2, 10) & ", " & _
            WC_Data.GetStringSQLValue(obj.state_district_lower3, 10) & ", " & _
             WC_Data.GetDateSQLValue(obj.last_update) & ", " & _
             WC_Data.GetStringSQLValue(obj.federal_district_upper, 10) & ", " & _
             WC_Data.GetStringSQLValue(obj.federal_district_upper2, 10) & ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' The caller's transaction is passed on only when a connection is also supplied; a
            ' transaction given without a connection is ignored and the insert runs outside it.
            If Not TransactionConnection Is Nothing Then
                obj.ID = objData.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the row whose ID equals obj.ID, so obj.ID must already hold a stored key; an ID
    ''' that matches no row updates zero rows without an error from the SQL itself.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_CapWiz_Profile, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            ' last_update is always reset to today's date with the time dropped, whatever the
            ' caller set, unlike Insert, which keeps any date from the cutoff onward.
            obj.last_update = System.DateTime.Now.ToShortDateString

            Dim sql As String = "Update CapWiz_Profiles Set ProfileID = " & obj.ProfileID.ToString & ", capwiz_id = " & obj.capwiz_id.ToString & ", subscription_status = " & _
            WC_Data.GetStringSQLValue(obj.subscription_status, 50) & ", federal_district = " & _
            WC_Data.GetStringSQLValue(obj.federal_district, 10) & ", state_district_upper = " & _
            WC_Data.GetStringSQLValue(obj.state_district_upper, 10) & ", state_district_lower = " & _
            WC_Data.GetStringSQLValue(obj.state_district_lower, 10) & ", last_update = " & _
            WC_Data.GetDateSQLValue(obj.last_update) & ", federal_district_upper = " & _
            WC_Data.GetStringSQLValue(obj.federal_district_upper, 10) & ", federal_district_upper2 = " & _
            WC_Data.GetStringSQLValue(obj.federal_district_upper2, 10) & _
             " Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' Same rule as Insert: the transaction is used only together with a supplied
            ' connection.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        End Try
    End Sub

    ''' <summary>
    ''' Removes a single row by obj.ID; only the key is read from obj, so its other properties do
    ''' not matter here.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_CapWiz_Profile, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim sql As String = "Delete From CapWiz_Profiles Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' As in Insert, a transaction without a connection is ignored.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row with an unfiltered DELETE, following the same connection and transaction
    ''' rule as the single-row methods.
    ''' </summary>
    Public Sub DeleteAll(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim sql As String = "Delete From CapWiz_Profiles"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        End Try
    End Sub

    ''' <summary>
    ''' TRUNCATE TABLE also empties the table, but in SQL Server it resets any identity seed, so IDs
    ''' handed out afterwards start again from the seed. It is sent through ExecuteDeleteCommand
    ''' just like a delete.
    ''' </summary>
    Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            Dim sql As String = "Truncate Table CapWiz_Profiles"

            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            ' Dispose sits in Finally here, so the data object is released even when the statement
            ' fails.
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies a list of pending changes in one transaction on a connection it opens itself. It
    ''' passes that connection and transaction to Insert, Update and Delete so they all commit or
    ''' roll back together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_CapWiz_Profile))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        ' BeginTransaction needs the connection opened on the line above; ADO.NET throws on a
        ' closed connection.
        Dim transObject As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            For Each obj As WelviNo.WC_CapWiz_Profile In objCollection
                ' An object with ID 0 has never been stored, so it is treated as Added whatever
                ' its recorded state, even if it was marked Removed. Objects in any state other
                ' than Added, Modified or Removed fall through the Select and are left alone.
                If obj.ID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, transObject)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, transObject)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, transObject)
                End Select
            Next

            'Saved successfully, commit the changes
            transObject.Commit()

            'Mark the objects as saved
            For Each obj As WelviNo.WC_CapWiz_Profile In objCollection
                ' States are reset only after Commit succeeds, so if any statement fails the
                ' objects keep their pending states. Removed objects stay in the list and are also
                ' marked Unchanged; taking them out is left to the caller.
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' Any failure in the loop or the commit is passed to
            ' WC_SQLTransaction.RollBackTransaction along with the exception; the objects' states
            ' are not changed on this path.
            WC_SQLTransaction.RollBackTransaction(transObject, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every row of the table; an empty table gives an empty list, not Nothing.
    ''' </summary>
    Public Function GetCapWiz_ProfilesList() As List(Of WelviNo.WC_CapWiz_Profile)
        Dim objArray As New List(Of WelviNo.WC_CapWiz_Profile)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            Dim sql As String = "Select * From CapWiz_Profiles"
            objData.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While objData.DataReader.Read
                Dim obj As New WelviNo.WC_CapWiz_Profile
                MapDataReaderToObject(objData.DataReader, obj)
                ' Called after mapping so that the values it records are the ones just read from
                ' the database.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objArray.Add(obj)
            Loop
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            objData.Dispose()
        End Try

        Return objArray
    End Function

    ''' <summary>
    ''' Loads rows whose ID is in the given list; a duplicated ID still returns its row once,
    ''' because an IN test matches each row at most once.
    ''' </summary>
    Public Function GetCapWiz_ProfilesList(ByVal IDs As List(Of Integer)) As List(Of WelviNo.WC_CapWiz_Profile)
        Dim objArray As New List(Of WelviNo.WC_CapWiz_Profile)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            ' An empty list returns an empty result without querying, which also avoids building
            ' an empty IN () clause that SQL Server rejects.
            If IDs.Count > 0 Then
                Dim sql As String = "Select * From CapWiz_Profiles Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                objData.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim obj As New WelviNo.WC_CapWiz_Profile
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objArray.Add(obj)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            objData.Dispose()
        End Try

        Return objArray
    End Function

    ''' <summary>
    ''' Same pattern as the ID lookup but filtered on ProfileID, so one value can bring back several
    ''' rows if they share it.
    ''' </summary>
    Public Function GetCapWiz_ProfilesListByProfileID(ByVal ProfileIDs As List(Of Integer)) As List(Of WelviNo.WC_CapWiz_Profile)
        Dim objArray As New List(Of WelviNo.WC_CapWiz_Profile)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            If ProfileIDs.Count > 0 Then
                Dim sql As String = "Select * From CapWiz_Profiles Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                objData.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim obj As New WelviNo.WC_CapWiz_Profile
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objArray.Add(obj)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            objData.Dispose()
        End Try

        Return objArray
    End Function

    ''' <summary>
    ''' Same again, filtered on capwiz_id; an empty CapWizIDs list returns an empty list without
    ''' touching the database.
    ''' </summary>
    Public Function GetCapWiz_ProfilesListByCapWizID(ByVal CapWizIDs As List(Of Integer)) As List(Of WelviNo.WC_CapWiz_Profile)
        Dim objArray As New List(Of WelviNo.WC_CapWiz_Profile)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            If CapWizIDs.Count > 0 Then
                Dim sql As String = "Select * From CapWiz_Profiles Where capwiz_id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CapWizIDs, False) & ")"
                objData.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim obj As New WelviNo.WC_CapWiz_Profile
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objArray.Add(obj)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            objData.Dispose()
        End Try

        Return objArray
    End Function

    ''' <summary>
    ''' Returns the latest last_update among rows with a positive capwiz_id, so rows with capwiz_id
    ''' 0 or below never affect the result.
    ''' </summary>
    Public Function GetCapWiz_LastUpdateDate() As Date
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try

            Dim sql As String = "Select max(last_update) From CapWiz_Profiles Where capwiz_id > 0"
            Return CDate(objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.DateType, Nothing, Nothing))

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            objData.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Shared, so it can be called without a manager instance; it builds its own WC_Data instead of
    ''' using InitializeDataAccessLayer.
    ''' </summary>
    Public Shared Function GetCapWiz_ProfileCount() As Integer
        Dim objData As New WC_Data("")
        ' result starts at 0 and is replaced only when the scalar call succeeds; a failure is
        ' rethrown, so 0 is never returned in place of an error.
        Dim result As Integer = 0
        Try

            Dim sql As String = "Select count(*) From CapWiz_Profiles"
            result = CInt(objData.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing))

        Catch ex As Exception
            Throw ex	'You can handle/trap different types of errors here if you want
        Finally
            objData.Dispose()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Copies each column into obj only when the reader has it, so a query returning a subset of
    ''' columns leaves the other properties as they were. For example, a reader with only ID and
    ''' capwiz_id sets those two and nothing else.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_CapWiz_Profile)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        If WC_Data.DataReaderHasColumn("capwiz_id", DataReader) = True Then obj.capwiz_id = CInt(WC_Data.GetDataReaderItemValue("capwiz_id", DataReader))
        If WC_Data.DataReaderHasColumn("subscription_status", DataReader) = True Then obj.subscription_status = CStr(WC_Data.GetDataReaderItemValue("subscription_status", DataReader))
        If WC_Data.DataReaderHasColumn("federal_district", DataReader) = True Then obj.federal_district = CStr(WC_Data.GetDataReaderItemValue("federal_district", DataReader))
        If WC_Data.DataReaderHasColumn("state_district_upper", DataReader) = True Then obj.state_district_upper = CStr(WC_Data.GetDataReaderItemValue("state_district_upper", DataReader))
        If WC_Data.DataReaderHasColumn("state_district_lower", DataReader) = True Then obj.state_district_lower = CStr(WC_Data.GetDataReaderItemValue("state_district_lower", DataReader))
        If WC_Data.DataReaderHasColumn("state_district_lower2", DataReader) = True Then obj.state_district_lower2 = CStr(WC_Data.GetDataReaderItemValue("state_district_lower2", DataReader))
        If WC_Data.DataReaderHasColumn("state_district_lower3", DataReader) = True Then obj.state_district_lower3 = CStr(WC_Data.GetDataReaderItemValue("state_district_lower3", DataReader))
        If WC_Data.DataReaderHasColumn("last_update", DataReader) = True Then obj.last_update = CDate(WC_Data.GetDataReaderItemValue("last_update", DataReader))
        If WC_Data.DataReaderHasColumn("federal_district_upper", DataReader) = True Then obj.federal_district_upper = CStr(WC_Data.GetDataReaderItemValue("federal_district_upper", DataReader))
        If WC_Data.DataReaderHasColumn("federal_district_upper2", DataReader) = True Then obj.federal_district_upper2 = CStr(WC_Data.GetDataReaderItemValue("federal_district_upper2", DataReader))
    End Sub
End Class
