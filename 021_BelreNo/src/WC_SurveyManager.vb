' Reads and writes rows of the Survey table by building SQL text from WC_Survey properties and
' running it through a fresh WC_Data object in each method. Insert, Update and Delete each take an
' optional connection and transaction pair. Save opens one connection and transaction and sends
' each item to one of them according to its collection state. Both list readers fill objects
' through MapDataReaderToObject before adding them to the result.
Imports WelviNo

Public Class WC_SurveyManager
    Public Sub Insert(obj As WC_Survey, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)

        ' Both timestamps are stored on the caller's object before the SQL is built, so the object
        ' ends up holding the same values that are written to the row.
        obj.DateCreated = Date.Now.ToString
        obj.DateChanged = Date.Now.ToString

        Try
            Dim sql As String

            ' StartDate and EndDate go through the date-only formatter, while DateCreated and
            ' DateChanged use the formatter that keeps the time.
            sql = "Insert Into Survey(" & _
                                "Title, " & _
                                "Descr, " & _
                                "IsOpen, " & _
                                "StartDate, " & _
                                "EndDate, " & _
                                "DateCreated, " & _
                                "DateChanged" & _
                                ")" & _
                                "VALUES(" & _
                                WC_Data.GetStringSQLValue(obj.Title) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.IsOpen) & ", " & _
                                WC_Data.GetDateSQLValue(obj.StartDate) & ", " & _
                                WC_Data.GetDateSQLValue(obj.EndDate) & ", " & _
                                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ")"

            Dim dbData As WC_Data = New WC_Data("")

            ' Only the connection is tested. When it is set, TransactionObject is passed on
            ' exactly as given, whether or not it is Nothing.
            If Not TransactionConnection Is Nothing Then
                ' The value returned by ExecuteInsertCommand is written back into SurveyID, so the
                ' caller's object holds its new key once Insert returns.
                obj.SurveyID = dbData.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.SurveyID = dbData.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If

            dbData.Dispose()
            dbData = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub Update(obj As WC_Survey, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)

        ' Only DateChanged is refreshed. DateCreated is rewritten from whatever the object holds,
        ' so the object must still carry the value that was loaded from the row.
        obj.DateChanged = Date.Now.ToString

        Try

            Dim sql As String

            ' The Where clause matches on SurveyID alone, so an ID of 0 or an unknown ID updates
            ' no row.
            sql = "Update Survey Set " & _
               "Title = " & WC_Data.GetStringSQLValue(obj.Title) & ", " & _
               "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
               "IsOpen = " & WC_Data.GetBooleanSQLValue(obj.IsOpen) & ", " & _
               "StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & _
               "EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & _
               "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
               "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " " & _
               "Where SurveyID = " & obj.SurveyID.ToString

            Dim dbData As WC_Data = New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                dbData.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                dbData.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If

            dbData.Dispose()
            dbData = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(obj As WC_Survey, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try
            Dim sql As String

            ' Only SurveyID is used here, and none of the object's other properties affect which
            ' row is deleted.
            sql = "Delete From Survey " & _
                "Where SurveyID = " & obj.SurveyID.ToString

            Dim dbData As WC_Data = New WC_Data("")

            If Not TransactionConnection Is Nothing Then
                dbData.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                dbData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If

            dbData.Dispose()
            dbData = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every insert, update and delete in the batch shares the one connection opened here and the
    ''' transaction begun on it, at ReadUncommitted isolation.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Survey))
        Dim dbData As WC_Data = New WC_Data("")

        dbData.Connection.Open()
        Dim SqlTrans As System.Data.SqlClient.SqlTransaction = dbData.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_Survey In objCollection
                ' A SurveyID of 0 forces the Added state, whatever state the item had before. For
                ' example, an item with ID 0 that is marked Removed is inserted rather than
                ' deleted.
                If obj.SurveyID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Items in any other state, such as Unchanged, fall through this Select and send
                ' no SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, dbData.Connection, SqlTrans)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, dbData.Connection, SqlTrans)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, dbData.Connection, SqlTrans)
                End Select
            Next

            ' The commit is reached only after the statement for every item has run without an
            ' exception.
            SqlTrans.Commit()

            ' States are reset only after the commit. Removed items also become Unchanged and stay
            ' in the list.
            For Each obj As WC_Survey In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' On failure the items keep their states. SurveyID values that Insert already assigned
            ' to earlier items stay on those objects, even though the rollback undoes their rows.
            WC_SQLTransaction.RollBackTransaction(SqlTrans, ex)
        Finally
            dbData.Dispose()
        End Try
    End Sub

    Public Function GetActiveSurveyList(IncludeNone As Boolean) As List(Of WC_Survey)
        Dim retCollection As List(Of WC_Survey) = New List(Of WC_Survey)

        Dim dbData As WC_Data = New WC_Data("")
        Try
            Dim sql As String

            If IncludeNone Then
                Dim obj As New WC_Survey
                obj.Title = "None"
                obj.SurveyID = 0
                retCollection.Add(obj)
            End If

            ' Surveys are filtered by IsOpen and by EndDate against the database server's clock.
            ' StartDate is not checked, so open surveys that have not started yet are still
            ' included.
            sql = "Select *" & _
                " From Survey" & _
                " Where IsOpen = 1 And EndDate >= GetDate()"

            dbData.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While dbData.DataReader.Read()
                Dim obj As New WC_Survey
                MapDataReaderToObject(dbData.DataReader, obj)
                ' This is called after mapping, so it works on the values read from the row rather
                ' than on the defaults of a new object.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                retCollection.Add(obj)
            Loop
            dbData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            dbData.Dispose()
        End Try
        Return retCollection
    End Function

    Public Function GetSurveyList(SurveyIDs As List(Of Integer)) As List(Of WC_Survey)
        Dim retSurveyCollection As List(Of WC_Survey) = New List(Of WC_Survey)

        Dim dbData As WC_Data = New WC_Data("")
        Try
            ' An empty ID list skips the query and returns an empty list, which avoids sending the
            ' invalid clause "in ()". A list of Nothing fails here when Count is read.
            If SurveyIDs.Count > 0 Then
                Dim sql As String

                sql = "Select *" & _
                    " From Survey" & _
                    " Where SurveyID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SurveyIDs, False) & ")"

                dbData.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While dbData.DataReader.Read()
                    Dim obj As New WC_Survey
                    MapDataReaderToObject(dbData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    retSurveyCollection.Add(obj)
                Loop
                dbData.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            dbData.Dispose()
        End Try
        Return retSurveyCollection
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a query that selects fewer
    ''' columns leaves the other properties as they were on the object.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_Survey)
        If WC_Data.DataReaderHasColumn("SurveyID", DataReader) = True Then
            obj.SurveyID = WC_Data.GetDataReaderItemValue("SurveyID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
            obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("IsOpen", DataReader) = True Then
            obj.IsOpen = WC_Data.GetDataReaderItemValue("IsOpen", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then
            obj.StartDate = WC_Data.GetDataReaderItemValue("StartDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then
            obj.EndDate = WC_Data.GetDataReaderItemValue("EndDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
    End Sub
End Class
