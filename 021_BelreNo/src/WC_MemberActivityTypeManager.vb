''' <summary>
''' Reads and writes rows of the MemberActivityType table for WC_MemberActivityType objects. It
''' builds SQL text from each object's fields with WC_Data's value formatters and runs it through a
''' WC_Data instance obtained from the inherited InitializeDataAccessLayer. Insert, Update and
''' Delete each run on their own or, when given a connection and transaction, inside the caller's
''' transaction. Save uses that path to apply a whole list in one transaction, choosing the
''' operation from each object's collection state. Every select funnels rows through
''' MapDataReaderToObject and then records the loaded values as the object's original values.
''' </summary>
Public Class WC_MemberActivityTypeManager
    Inherits WC_DataManagerBase

#Region "Methods - Data Access Methods"
    ''' <summary>
    ''' Adds one row and stores the value returned by ExecuteInsertCommand in obj.ActivityTypeID, so
    ''' after the call the object carries the key the data layer reports; Save relies on this to
    ''' give newly added objects their IDs.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_MemberActivityType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Both timestamps are set here, each from its own call to Now, before the SQL is built, so
        ' the statement and the object hold the same values and any DateCreated or DateChanged the
        ' caller set is replaced.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString

        Try

            ' ActivityTypeID is left out of the column list because its value comes back from the
            ' insert call below; the three flags are written through GetBooleanSQLValue, matching
            ' the "= 1" filters in the AddCode and DropCode queries.
            Dim strSQL As String = "Insert Into MemberActivityType(" & _
                                    "ActivityType, " & _
                                    "Descr, " & _
                                    "DateCreated, " & _
                                    "DateChanged, " & _
                                    "AddCode, " & _
                                    "DropCode, " & _
                                    "ChangeCode" & _
                                    ")VALUES(" & _
                                    WC_Data.GetStringSQLValue(obj.ActivityType, 50) & ", " & _
                                    WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                                    WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                    WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                                    WC_Data.GetBooleanSQLValue(obj.AddCode) & ", " & _
                                    WC_Data.GetBooleanSQLValue(obj.DropCode) & ", " & _
                                    WC_Data.GetBooleanSQLValue(obj.ChangeCode) & _
                                    ")"

            Dim objAccess As WC_Data = InitializeDataAccessLayer()
            ' Only the connection decides which overload runs: with a connection, the given
            ' transaction is passed along so the statement joins the caller's work; with no
            ' connection, a transaction argument is ignored.
            If TransactionConnection IsNot Nothing Then
                obj.ActivityTypeID = objAccess.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ActivityTypeID = objAccess.ExecuteInsertCommand(strSQL)
            End If
            objAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every stored column of the row whose ActivityTypeID matches obj, not just the
    ''' changed ones, so obj must hold the full current row; an ID that matches no row gives an
    ''' UPDATE that touches no rows.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_MemberActivityType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed; DateCreated is written back as the object holds it, so an
        ' object not loaded from the table would overwrite the stored creation time with its own
        ' value.
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            Dim strSQL As String = "Update MemberActivityType Set " & _
                                    "ActivityType = " & WC_Data.GetStringSQLValue(obj.ActivityType, 50) & ", " & _
                                    "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                                    "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                    "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                                    "AddCode = " & WC_Data.GetBooleanSQLValue(obj.AddCode) & ", " & _
                                    "DropCode = " & WC_Data.GetBooleanSQLValue(obj.DropCode) & ", " & _
                                    "ChangeCode = " & WC_Data.GetBooleanSQLValue(obj.ChangeCode) & _
                                    " Where ActivityTypeID = " & obj.ActivityTypeID.ToString

            Dim objAccess As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                objAccess.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objAccess.ExecuteUpdateCommand(strSQL)
            End If
            objAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row by ActivityTypeID alone; no other field of obj is read, and the object,
    ''' including its ID, is left as it was.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_MemberActivityType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From MemberActivityType Where ActivityTypeID = " & obj.ActivityTypeID.ToString
            Dim objAccess As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                objAccess.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objAccess.ExecuteDeleteCommand(strSQL)
            End If
            objAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a whole list in one transaction on a connection opened here, handing that connection
    ''' and transaction to Insert, Update and Delete so their statements commit or roll back
    ''' together; objects in any state other than the three handled below are skipped.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_MemberActivityType))
        Dim objAccess As WC_Data = InitializeDataAccessLayer()
        objAccess.Connection.Open()
        Dim SqlTrans As SqlClient.SqlTransaction = objAccess.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WelviNo.WC_MemberActivityType In objCollection

                'If it's NOT modified and NOT deleted but has NOT existed before (ID=0), THEN INSERT
                If obj.ActivityTypeID = 0 Then
                    ' An ID of 0 overrides whatever state the object had, so for example an object
                    ' with ID 0 marked Removed becomes Added and is inserted rather than deleted.
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                'Determine what to do to Database, based on the Object State.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added 'Insert
                        Me.Insert(obj, objAccess.Connection, SqlTrans)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified 'Update
                        Me.Update(obj, objAccess.Connection, SqlTrans)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed 'Delete
                        Me.Delete(obj, objAccess.Connection, SqlTrans)

                End Select
            Next

            ' Commit is reached only after every object has been processed; an exception from any
            ' Insert, Update or Delete jumps to the Catch, so nothing from the list is committed.
            SqlTrans.Commit()

            ' States are reset only after a successful commit, so on failure each object keeps its
            ' state, while IDs already assigned by earlier Insert calls stay on the objects;
            ' removed objects are also marked Unchanged here even though their rows are gone.
            For Each obj As WelviNo.WC_MemberActivityType In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Rollback and any further handling of ex are left to
            ' WC_SQLTransaction.RollBackTransaction; this method does not rethrow ex itself.
            WC_SQLTransaction.RollBackTransaction(SqlTrans, ex)
        Finally
            objAccess.Dispose()
        End Try
    End Sub
#End Region

#Region "Methods - Select Methods"
    ''' <summary>
    ''' Loads the rows whose IDs are in the list. An empty list skips the query and returns an empty
    ''' list, and a Nothing list fails on Count. IDs with no row are simply absent, a duplicated ID
    ''' still matches its row once, and with no ORDER BY the order is the database's.
    ''' </summary>
    Public Function GetMemberActivityTypeList(ByVal ActivityTypeIDs As Generic.List(Of Integer)) As Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objResults As New Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            If ActivityTypeIDs.Count > 0 Then
                Dim strSQL As String = "Select * From MemberActivityType Where ActivityTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ActivityTypeIDs, False) & ")"
                objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
                While objDataAccess.DataReader.Read
                    Dim obj As New WelviNo.WC_MemberActivityType
                    MapDataReaderToObject(objDataAccess.DataReader, obj)
                    ' Recorded after mapping so the original values are the ones just read from
                    ' the row, not the defaults the object was constructed with.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objResults.Add(obj)
                End While
                objDataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try
        Return objResults
    End Function

    Public Function GetMemberActivityTypes() As Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objResults As New Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            ' ActivityTypeId as the last sort key keeps rows with equal ActivityType and Descr in
            ' a fixed order.
            Dim strSQL As String = "Select * From MemberActivityType ORDER BY ActivityType, Descr, ActivityTypeId"
            objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
            While objDataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_MemberActivityType
                MapDataReaderToObject(objDataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objResults.Add(obj)
            End While
            objDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try
        Return objResults
    End Function

    Public Function GetMemberActivityTypesThatAreAddCodesList() As Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objResults As New Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            ' Only rows with AddCode = 1; with no ORDER BY, the list order is whatever the
            ' database returns.
            Dim strSQL As String = "Select * From MemberActivityType " & _
                                   "Where AddCode = 1"
            objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
            While objDataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_MemberActivityType
                MapDataReaderToObject(objDataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objResults.Add(obj)
            End While
            objDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try
        Return objResults
    End Function

    Public Function GetMemberActivityTypesThatAreDropCodesList() As Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objResults As New Generic.List(Of WelviNo.WC_MemberActivityType)
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            ' Same as the AddCode list but filtered on DropCode = 1, again with no fixed order.
            Dim strSQL As String = "Select * From MemberActivityType " & _
                                   "Where DropCode = 1"
            objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
            While objDataAccess.DataReader.Read
                Dim obj As New WelviNo.WC_MemberActivityType
                MapDataReaderToObject(objDataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objResults.Add(obj)
            End While
            objDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try
        Return objResults
    End Function

    ''' <summary>
    ''' Counts rows with exactly this ActivityType and gives True for one or more, so duplicates in
    ''' the table still give True; this is how callers can tell a missing type apart, since
    ''' GetMemberActivityType(String) returns a blank object instead.
    ''' </summary>
    Public Function MemberActivityTypeExists(ByVal ActivityType As String) As Boolean
        Dim bResults As Boolean = False
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Select Count(*) From MemberActivityType Where ActivityType = " & WC_Data.GetStringSQLValue(ActivityType)
            If CInt(objDataAccess.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType)) > 0 Then
                bResults = True
            End If

            objDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try

        Return bResults
    End Function

    ''' <summary>
    ''' Never returns Nothing: with no matching row, the object comes back as constructed. If
    ''' several rows share the ActivityType, each is mapped onto the same object in turn, so the
    ''' last row read supplies the values.
    ''' </summary>
    Public Function GetMemberActivityType(ByVal ActivityType As String) As WelviNo.WC_MemberActivityType
        Dim objResults As New WelviNo.WC_MemberActivityType
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Select * From MemberActivityType Where ActivityType = " & WC_Data.GetStringSQLValue(ActivityType)
            objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
            While objDataAccess.DataReader.Read
                MapDataReaderToObject(objDataAccess.DataReader, objResults)
                objResults.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            objDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try

        Return objResults
    End Function

    ''' <summary>
    ''' Lookup by key with the same rules as the ActivityType overload, so an unknown ID yields a
    ''' fresh object rather than Nothing.
    ''' </summary>
    Public Function GetMemberActivityType(ByVal ActivityTypeID As Integer) As WelviNo.WC_MemberActivityType
        Dim objResults As New WelviNo.WC_MemberActivityType
        Dim objDataAccess As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Select * From MemberActivityType Where ActivityTypeID = " & ActivityTypeID.ToString
            objDataAccess.OpenDataReader(strSQL, Data.CommandType.Text)
            While objDataAccess.DataReader.Read
                MapDataReaderToObject(objDataAccess.DataReader, objResults)
                objResults.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End While
            objDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objDataAccess.Dispose()
        End Try

        Return objResults
    End Function
#End Region

#Region "Methods - Other"
    ''' <summary>
    ''' Copies each known column into obj only when the reader has it, so a query selecting a subset
    ''' of columns leaves the other properties as they were; a CInt, CStr, CDate or CBool conversion
    ''' throws if the value cannot be converted.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_MemberActivityType)
        If WC_Data.DataReaderHasColumn("ActivityTypeID", DataReader) = True Then
            obj.ActivityTypeID = CInt(WC_Data.GetDataReaderItemValue("ActivityTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ActivityType", DataReader) = True Then
            obj.ActivityType = CStr(WC_Data.GetDataReaderItemValue("ActivityType", DataReader))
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
        If WC_Data.DataReaderHasColumn("AddCode", DataReader) = True Then
            obj.AddCode = CBool(WC_Data.GetDataReaderItemValue("AddCode", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DropCode", DataReader) = True Then
            obj.DropCode = CBool(WC_Data.GetDataReaderItemValue("DropCode", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ChangeCode", DataReader) = True Then
            obj.ChangeCode = CBool(WC_Data.GetDataReaderItemValue("ChangeCode", DataReader))
        End If
    End Sub

#End Region

End Class
