' Persists report parameter values for scheduled jobs in the Jobs_ReportParamValues table,
' flattening each item's ReportParameterValue into one row per parameter. Insert, Update and
' Delete build SQL text and run it through a WC_Data instance, joining the manager's
' TransactionConnection and TransactionObject when those are set. Save opens its own connection,
' sets those two members, routes each item to Insert, Update or Delete by its collection state,
' and commits once at the end. The two loaders read rows through MapDataReaderToObject and mark
' the loaded values as originals so later edits can be tracked.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_Job_ReportParamValueManager
    Inherits WC_DataManagerBase

#Region "Public Methods"

#Region " Public CRUD Methods "

    ''' <summary>
    ''' Overwrites the item's AnchorDate with today before building the statement, so the caller's
    ''' anchor date is never stored and the in-memory item changes as well. DiscreteOrRangeType is
    ''' written as its integer value, and the three value fields are converted with ToString before
    ''' going to GetStringSQLValue with the length shown beside each column.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Job_ReportParamValue)
        Try


            obj.ReportParameterValue.AnchorDate = Date.Today
            Dim sql As String = "Insert Into Jobs_ReportParamValues(JobID, ParameterName, ParameterType, DiscreteOrRangeType, ParameterValueDiscrete, ParameterValueRangeStart, ParameterValueRangeEnd, AnchorDate, UseRelativeDates)VALUES(" & obj.JobID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterName, 254) & ", " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.DataTypeAsString, 150) & ", " & CType(obj.ReportParameterValue.DiscreteOrRangeType, Integer).ToString() & ", " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterValueDiscrete.ToString(), 4000) & ", " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterValueRangeStart.ToString(), 4000) & ", " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterValueRangeEnd.ToString(), 4000) & ", " & WC_Data.GetDateSQLValueWithNoTime(obj.ReportParameterValue.AnchorDate) & ", " & WC_Data.GetBooleanSQLValue(obj.ReportParameterValue.UseRelativeDates) & ")"


            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' When Save has set a transaction, the insert joins it and is undone on rollback;
            ' otherwise Nothing is passed for both the connection and the transaction.
            If Me.TransactionConnection IsNot Nothing Then
                ' The new row's ID returned by ExecuteInsertCommand is written back onto the item,
                ' which lets a later Save treat it as existing rather than new.
                obj.ID = objData.ExecuteInsertCommand(sql, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row matched by ID, including JobID. Like Insert, it resets
    ''' AnchorDate to today on both the item and the row. An ID that matches no row changes nothing.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Job_ReportParamValue)
        Try

            obj.ReportParameterValue.AnchorDate = Date.Today
            Dim sql As String = "Update Jobs_ReportParamValues Set JobID = " & obj.JobID.ToString() & ", ParameterName = " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterName, 254) & ", ParameterType = " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.DataTypeAsString, 150) & ", DiscreteOrRangeType = " & CType(obj.ReportParameterValue.DiscreteOrRangeType, Integer).ToString() & ", ParameterValueDiscrete = " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterValueDiscrete.ToString(), 4000) & ", ParameterValueRangeStart = " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterValueRangeStart.ToString(), 4000) & ", ParameterValueRangeEnd = " & WC_Data.GetStringSQLValue(obj.ReportParameterValue.ParameterValueRangeEnd.ToString(), 4000) & ", AnchorDate = " & WC_Data.GetDateSQLValueWithNoTime(obj.ReportParameterValue.AnchorDate) & ", UseRelativeDates = " & WC_Data.GetBooleanSQLValue(obj.ReportParameterValue.UseRelativeDates) & " Where ID = " & obj.ID.ToString()


            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Me.TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(sql, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()
            objData = Nothing


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the single row whose ID matches the item; the item's other fields are ignored.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Job_ReportParamValue)
        Try
            Dim sql As String = "Delete From Jobs_ReportParamValues Where ID = " & obj.ID.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Me.TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(sql, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()
            objData = Nothing


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Removes every parameter row belonging to the job in one statement; a job with no rows leaves
    ''' the table unchanged.
    ''' </summary>
    Public Sub DeleteForJobID(ByVal JobID As Integer)
        Try
            Dim sql As String = "Delete From Jobs_ReportParamValues Where JobID = " & JobID.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Me.TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(sql, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            objData.Dispose()
            objData = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the whole collection in one transaction at ReadUncommitted isolation. The connection
    ''' is opened here and stored on the manager with the transaction, so Insert, Update and Delete
    ''' join them. Items in the Unchanged state, or in any state not matched below, are skipped.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Job_ReportParamValue))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            Me.TransactionConnection = objData.Connection
            Me.TransactionObject = objTransaction

            For Each item In objCollection
                ' An integer ID of Nothing is 0, so any item without an ID is forced to Added. An
                ' item with ID 0 that is marked Removed or Modified is therefore inserted rather
                ' than deleted or updated.
                If item.ID = Nothing OrElse item.ID = 0 Then
                    item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case item.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(item)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(item)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(item)

                End Select

            Next

            ' Commit happens only after every item has been written, so one failing statement
            ' leaves none of them saved once rolled back.
            objTransaction.Commit()

            ' States are reset only after a successful commit, so removed items also end up
            ' Unchanged and stay in the list; the caller decides whether to drop them.
            For Each item In objCollection
                item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' On failure the transaction is rolled back through WC_SQLTransaction with the
            ' exception. Item states stay as they were, but items inserted before the failure keep
            ' the ID that Insert assigned.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty list without querying when IDs is empty. Otherwise the IDs are joined into
    ''' one comma-separated IN clause, and rows come back in whatever order the database reads them.
    ''' </summary>
    Public Function GetJobs_ReportParamValuesList(ByVal IDs As List(Of Integer)) As List(Of WC_Job_ReportParamValue)
        Dim JobsList As New List(Of WC_Job_ReportParamValue)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If IDs.Count > 0 Then
                Dim sql As String = "Select * From Jobs_ReportParamValues Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                objData.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim XMLDef As New WC_Job_ReportParamValue
                    MapDataReaderToObject(objData.DataReader, XMLDef)
                    ' Records the freshly loaded values as the item's original values, so a later
                    ' change can be detected against what is in the database.
                    XMLDef.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    JobsList.Add(XMLDef)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As System.Exception
            Throw ex

        Finally
            objData.Dispose()
            objData = Nothing

        End Try

        Return JobsList

    End Function

    ''' <summary>
    ''' A JobID of zero or less returns an empty list without touching the database.
    ''' </summary>
    Public Function GetJobs_ReportParamValuesForJobID(ByVal JobID As Integer) As List(Of WC_Job_ReportParamValue)
        Dim JobsList As New List(Of WC_Job_ReportParamValue)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If JobID > 0 Then
                Dim sql As String = "Select * From Jobs_ReportParamValues Where JobID = " & JobID.ToString()
                objData.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim XMLDef As New WC_Job_ReportParamValue
                    MapDataReaderToObject(objData.DataReader, XMLDef)
                    XMLDef.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    JobsList.Add(XMLDef)
                Loop
                objData.CloseDataReader()
            End If

        Catch ex As System.Exception
            Throw ex

        Finally
            objData.Dispose()
            objData = Nothing

        End Try

        Return JobsList

    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Copies each column only when the reader contains it, so a query selecting fewer columns
    ''' leaves the matching properties as they were. DiscreteOrRangeType is read as an integer and
    ''' cast to WC_ReportParameter.DiscreteOrRangeTypeEnum, the reverse of the conversion in Insert
    ''' and Update.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_Job_ReportParamValue)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CType(WC_Data.GetDataReaderItemValue("ID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("JobID", DataReader) = True Then
            obj.JobID = CType(WC_Data.GetDataReaderItemValue("JobID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ParameterName", DataReader) = True Then
            obj.ReportParameterValue.ParameterName = CType(WC_Data.GetDataReaderItemValue("ParameterName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ParameterType", DataReader) = True Then
            obj.ReportParameterValue.DataTypeAsString = CType(WC_Data.GetDataReaderItemValue("ParameterType", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DiscreteOrRangeType", DataReader) = True Then
            obj.ReportParameterValue.DiscreteOrRangeType = DirectCast(CType(WC_Data.GetDataReaderItemValue("DiscreteOrRangeType", DataReader), Integer), WC_ReportParameter.DiscreteOrRangeTypeEnum)
        End If
        If WC_Data.DataReaderHasColumn("ParameterValueDiscrete", DataReader) = True Then
            obj.ReportParameterValue.ParameterValueDiscrete = CType(WC_Data.GetDataReaderItemValue("ParameterValueDiscrete", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ParameterValueRangeStart", DataReader) = True Then
            obj.ReportParameterValue.ParameterValueRangeStart = CType(WC_Data.GetDataReaderItemValue("ParameterValueRangeStart", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ParameterValueRangeEnd", DataReader) = True Then
            obj.ReportParameterValue.ParameterValueRangeEnd = CType(WC_Data.GetDataReaderItemValue("ParameterValueRangeEnd", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("AnchorDate", DataReader) = True Then
            obj.ReportParameterValue.AnchorDate = CType(WC_Data.GetDataReaderItemValue("AnchorDate", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("UseRelativeDates", DataReader) = True Then
            obj.ReportParameterValue.UseRelativeDates = CType(WC_Data.GetDataReaderItemValue("UseRelativeDates", DataReader), Boolean)
        End If

    End Sub

#End Region

End Class
