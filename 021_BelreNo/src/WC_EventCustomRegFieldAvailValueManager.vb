' Reads and writes rows of the EventCustomRegFieldAvailValues table for
' WC_EventCustomRegFieldAvailValue objects. Each write gets its own WC_Data from
' InitializeDataAccessLayer. When the inherited TransactionConnection is set, the write runs on
' that connection and TransactionObject; Save sets both so that a whole batch shares one
' transaction. Every read builds a select, optionally adds a UnitsSold count from
' GetUnitsSoldSubSelect, and fills each row through MapDataReaderToObject. After mapping, a read
' marks the loaded values as the object's originals.
' IncludeCustomRegFieldAvailValueCEUsInDataMapping makes mapping also fetch credit types through a
' second manager, with one extra lookup per row.
Option Explicit On

Imports WelviNo

Public Class WC_EventCustomRegFieldAvailValueManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Defaults to False, so MapDataReaderToObject skips the credit-type lookup unless a caller
    ''' opts in.
    ''' </summary>
    Private mbol_IncludeCustomRegFieldAvailValueCEUsInDataMapping As Boolean = False
    ''' <summary>
    ''' One backing field serves both IncludeUnitsSold and IncludeUnitsRemaining. Setting either
    ''' property changes what the other returns.
    ''' </summary>
    Private mbol_IncludeUnitsSold As Boolean = False
    Public Property IncludeCustomRegFieldAvailValueCEUsInDataMapping() As Boolean
        'CE unit counts are used during checkout, so we do not always switch this on. When switched on, CEUs will be loaded in the object mapping method.
        Get
            Return mbol_IncludeCustomRegFieldAvailValueCEUsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeCustomRegFieldAvailValueCEUsInDataMapping = value
        End Set
    End Property

    Public Property IncludeUnitsSold() As Boolean
        Get
            Return mbol_IncludeUnitsSold
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeUnitsSold = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the same flag as IncludeUnitsSold. Turning this on only adds the UnitsSold
    ''' subselect to reads; no separate remaining count is built in this class.
    ''' </summary>
    Public Property IncludeUnitsRemaining() As Boolean
        Get
            Return mbol_IncludeUnitsSold
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeUnitsSold = value
        End Set
    End Property

    ''' <summary>
    ''' Writes a new row from obj. The value returned by ExecuteInsertCommand is stored in obj.ID,
    ''' so a later Upsert of the same object goes to Update when that value is above zero.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_EventCustomRegFieldAvailValue)
        Try
            Dim strSQL As String = "" & _
                "Insert Into EventCustomRegFieldAvailValues(" & _
                    "EventCustomRegFieldID, " & _
                    "Value, " & _
                    "Descr, " & _
                    "Amount, " & _
                    "UnitsAvailable" & _
                ")" & _
                "VALUES(" & _
                    "@EventCustomRegFieldID, " & _
                    "@Value, " & _
                    "@Descr, " & _
                    "@Amount, " & _
                    "@UnitsAvailable" & _
                ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            objData.AddParameterToSQLCommand("@EventCustomRegFieldID", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@Value", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@Descr", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@Amount", SqlDbType.Float)
            objData.AddParameterToSQLCommand("@UnitsAvailable", SqlDbType.Int)

            objData.SetSQLCommandParameterValue("@EventCustomRegFieldID", obj.EventCustomRegFieldID)
            ' Value is cut to 150 characters and Descr to 254 before binding; for example, a
            ' 200-character Value is stored as its first 150 characters.
            objData.SetSQLCommandParameterValue("@Value", Left(obj.Value, 150))
            objData.SetSQLCommandParameterValue("@Descr", Left(obj.Descr, 254))
            objData.SetSQLCommandParameterValue("@Amount", obj.Amount)
            objData.SetSQLCommandParameterValue("@UnitsAvailable", obj.UnitsAvailable)

            ' Inside Save this joins the batch transaction; otherwise Nothing is passed for both
            ' connection and transaction.
            If TransactionConnection IsNot Nothing Then
                obj.ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites all five data columns, including EventCustomRegFieldID, on the row whose ID
    ''' equals obj.ID. If no row has that ID, the statement changes nothing.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_EventCustomRegFieldAvailValue)
        Try
            Dim strSQL As String = "" & _
                "Update EventCustomRegFieldAvailValues Set " & _
                "EventCustomRegFieldID = @EventCustomRegFieldID, " & _
                "Value = @Value, " & _
                "Descr = @Descr, " & _
                "Amount = @Amount, " & _
                "UnitsAvailable = @UnitsAvailable " & _
                "Where ID = @ID"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            objData.AddParameterToSQLCommand("@ID", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@EventCustomRegFieldID", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@Value", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@Descr", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@Amount", SqlDbType.Float)
            objData.AddParameterToSQLCommand("@UnitsAvailable", SqlDbType.Int)

            objData.SetSQLCommandParameterValue("@ID", obj.ID)
            objData.SetSQLCommandParameterValue("@EventCustomRegFieldID", obj.EventCustomRegFieldID)
            objData.SetSQLCommandParameterValue("@Value", Left(obj.Value, 150))
            objData.SetSQLCommandParameterValue("@Descr", Left(obj.Descr, 254))
            objData.SetSQLCommandParameterValue("@Amount", obj.Amount)
            objData.SetSQLCommandParameterValue("@UnitsAvailable", obj.UnitsAvailable)

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Chooses by ID alone: any ID above zero is updated, and zero or a negative ID is inserted.
    ''' ObjectCollectionState is not consulted here.
    ''' </summary>
    Public Sub Upsert(ByVal obj As WC_EventCustomRegFieldAvailValue)
        Try
            If obj.ID > 0 Then
                Update(obj)
            Else
                Insert(obj)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' obj.ID is an Integer, so the text concatenated into the statement can only be digits with an
    ''' optional minus sign.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_EventCustomRegFieldAvailValue)
        Try
            Dim strSQL As String = "Delete From EventCustomRegFieldAvailValues Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes available values that belong to any custom field of the event, sparing the IDs
    ''' listed in IDsToRetain. If IDsToRetain is empty, no exclusion is added and every available
    ''' value of every field of that event is deleted.
    ''' </summary>
    Public Sub DeleteCustomRegFieldAvailValuesNotSpecifiedForEvent(ByVal EventID As Integer, ByVal IDsToRetain As List(Of Integer))
        'Cleans up possible deleted custom reg field available values during an event edit.
        'If the form is being edited and a custom field available value is deleted, then
        'the database needs to delete that removed record.
        Try
            ' The IN subquery's parenthesis is left open on purpose. The optional exclusion is
            ' appended inside the subquery's Where clause, where it refers to the outer table's
            ' ID, and the parenthesis is closed afterwards.
            Dim strSQL As String = "" & _
                "Delete From EventCustomRegFieldAvailValues " & _
                "Where EventCustomRegFieldID IN(" & _
                    "Select EventCustomRegField.ID " & _
                    "From EventCustomRegField " & _
                    "Where EventCustomRegField.EventID = " & EventID.ToString

            If IDsToRetain.Count > 0 Then
                ' For EventID 7 and IDsToRetain {3, 5}, the text becomes the subquery Where clause
                ' "EventCustomRegField.EventID = 7 And EventCustomRegFieldAvailValues.ID not In (
                ' " followed by 3 and 5 as joined by WC_ListHelper and then ")".
                strSQL &= " And EventCustomRegFieldAvailValues.ID not In ( " & WC_ListHelper.ConvertListToCommaSeperatedString(IDsToRetain, False) & ")"
            End If
            ' Must come after the optional clause, because it closes the IN list that was opened
            ' in the first part of the statement.
            strSQL &= ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens one connection and begins a ReadUncommitted transaction. Publishing them in
    ''' TransactionConnection and TransactionObject makes Insert, Update and Delete run inside it,
    ''' so the whole collection commits or rolls back together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_EventCustomRegFieldAvailValue))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        Dim objTransaction As System.Data.SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            TransactionConnection = objData.Connection
            TransactionObject = objTransaction
            For Each obj As WC_EventCustomRegFieldAvailValue In objCollection
                ' Any object with ID 0 is forced to Added whatever its previous state, so even a
                ' new object marked Removed is inserted. Unchanged objects match no case and are
                ' skipped.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj)
                End Select
            Next obj
            ' States are reset to Unchanged only after a successful commit. If any statement
            ' fails, the states stay as they were and a retry sends the same changes again.
            objTransaction.Commit()
            For Each obj As WC_EventCustomRegFieldAvailValue In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception goes to WC_SQLTransaction.RollBackTransaction together with the
            ' transaction, and objData is disposed in Finally either way.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the rows whose IDs are listed. An empty list returns an empty result without touching
    ''' the database.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesList(ByVal IDs As List(Of Integer)) As List(Of WC_EventCustomRegFieldAvailValue)
        Dim objEvCustomRegFieldAvailValue As New List(Of WC_EventCustomRegFieldAvailValue)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If IDs.Count > 0 Then

                ' The table-qualified star keeps the column names that MapDataReaderToObject looks
                ' up. UnitsSold is appended only when IncludeUnitsSold is on.
                Dim strSelectColumns As New List(Of String) From {"EventCustomRegFieldAvailValues.*"}

                If IncludeUnitsSold Then
                    strSelectColumns.Add(GetUnitsSoldSubSelect())
                End If

                Dim strSQL As String = "Select " & String.Join(", ", strSelectColumns) & " From EventCustomRegFieldAvailValues" & _
                        " Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"

                ' Nothing is passed for the transaction, so this read does not join a transaction
                ' that Save has opened.
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim Obj As New WC_EventCustomRegFieldAvailValue
                    Me.MapDataReaderToObject(objData.DataReader, Obj)
                    ' Called after mapping, so the values just read from the database become the
                    ' object's recorded original values.
                    Obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objEvCustomRegFieldAvailValue.Add(Obj)
                End While
                objData.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objEvCustomRegFieldAvailValue
    End Function

    ''' <summary>
    ''' Loads every available value of one custom field. An ID of zero or less returns an empty list
    ''' without a query.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesListFromCustomRegFieldID(ByVal EventCustomRegFieldID As Integer) As List(Of WC_EventCustomRegFieldAvailValue)
        Dim objEvCustomRegFieldAvailValue As New List(Of WC_EventCustomRegFieldAvailValue)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If EventCustomRegFieldID > 0 Then

                Dim lstSelectColumns As New List(Of String) From {"*"}

                If IncludeUnitsSold Then
                    lstSelectColumns.Add(GetUnitsSoldSubSelect())
                End If

                ' The statement reads a single table, so the subselect's default outer table name
                ' still resolves to this table's ID.
                Dim strSQL As String = "Select " & String.Join(", ", lstSelectColumns) & " From EventCustomRegFieldAvailValues " & _
                    "Where EventCustomRegFieldID = @EventCustomRegFieldID"
                objData.AddParameterToSQLCommand("@EventCustomRegFieldID", SqlDbType.Int)
                objData.SetSQLCommandParameterValue("@EventCustomRegFieldID", EventCustomRegFieldID)

                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim Obj As New WC_EventCustomRegFieldAvailValue
                    Me.MapDataReaderToObject(objData.DataReader, Obj)
                    Obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objEvCustomRegFieldAvailValue.Add(Obj)
                End While
                objData.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objEvCustomRegFieldAvailValue
    End Function

    ''' <summary>
    ''' Loads the available values of every custom field of one event by joining to
    ''' EventCustomRegField. An EventID of zero or less returns an empty list.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesListFromEventID(ByVal EventID As Integer) As List(Of WC_EventCustomRegFieldAvailValue)
        Dim objEvCustomRegFieldAvailValue As New List(Of WC_EventCustomRegFieldAvailValue)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If EventID > 0 Then

                ' Only the value table's columns are selected, so the joined EventCustomRegField
                ' columns, its own ID among them, never reach MapDataReaderToObject.
                Dim strSelectColumns As New List(Of String) From {"EventCustomRegFieldAvailValues.*"}

                If IncludeUnitsSold Then
                    strSelectColumns.Add(GetUnitsSoldSubSelect())
                End If

                Dim strSQL As String = "Select " & String.Join(", ", strSelectColumns) & " From EventCustomRegFieldAvailValues " & _
                    "Inner Join EventCustomRegField On EventCustomRegFieldID = EventCustomRegField.ID " & _
                    "Where EventCustomRegField.EventID = @EventID"
                objData.AddParameterToSQLCommand("@EventID", SqlDbType.Int)
                objData.SetSQLCommandParameterValue("@EventID", EventID)

                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim Obj As New WC_EventCustomRegFieldAvailValue
                    Me.MapDataReaderToObject(objData.DataReader, Obj)
                    Obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objEvCustomRegFieldAvailValue.Add(Obj)
                End While
                objData.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objEvCustomRegFieldAvailValue
    End Function

    ''' <summary>
    ''' Copies each column only when the reader contains it, so a partial select leaves the other
    ''' properties of obj untouched. UnitsSold is present only when the GetUnitsSoldSubSelect column
    ''' was added under its default alias.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_EventCustomRegFieldAvailValue)

        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("EventCustomRegFieldID", DataReader) = True Then
            obj.EventCustomRegFieldID = CInt(WC_Data.GetDataReaderItemValue("EventCustomRegFieldID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Value", DataReader) = True Then
            obj.Value = CStr(WC_Data.GetDataReaderItemValue("Value", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = CDbl(WC_Data.GetDataReaderItemValue("Amount", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UnitsAvailable", DataReader) = True Then
            obj.UnitsAvailable = CInt(WC_Data.GetDataReaderItemValue("UnitsAvailable", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("UnitsSold", DataReader) = True Then
            obj.UnitsSold = CInt(WC_Data.GetDataReaderItemValue("UnitsSold", DataReader))
        End If

        ' Runs once per mapped row while the caller's reader is still open, so loading many rows
        ' also means many credit-type lookups. It has to follow the ID mapping, because it looks
        ' up credit types by obj.ID.
        If IncludeCustomRegFieldAvailValueCEUsInDataMapping = True Then
            Dim objCustomRegFieldAvailValueCEUManager As New WC_EventCustomRegFieldAvailValuesCreditTypeManager
            ' The second manager is given this manager's ConnectionString so that its lookup
            ' reaches the same database.
            objCustomRegFieldAvailValueCEUManager.ConnectionString = ConnectionString
            obj.CECreditTypes = objCustomRegFieldAvailValueCEUManager.GetEventCustomRegFieldAvailValuesCreditTypeListFromEventCustomRegFieldAvailValuesID(obj.ID)
        End If

    End Sub

    ''' <summary>
    ''' Builds a correlated subquery column that counts the EventCustomRegFieldResponses rows
    ''' pointing at the outer row's ID, with isnull turning a missing count into 0. The two
    ''' arguments are concatenated as given. For example, passing "v" and "Sold" yields "... =
    ''' v.ID), 0) as Sold", and MapDataReaderToObject would not read that column because it only
    ''' looks for UnitsSold.
    ''' </summary>
    Public Function GetUnitsSoldSubSelect(Optional strOustideEventSustomFieldAvailbleValuesTableName As String = "EventCustomRegFieldAvailValues",
                                          Optional strUnitsSoldColumnAlias As String = "UnitsSold") As String

        Return "isnull((select count(*) from EventCustomRegFieldResponses as ecrfr where ecrfr.EventCustomRegFieldAvailValuesID = " & strOustideEventSustomFieldAvailbleValuesTableName & ".ID), 0) as " & strUnitsSoldColumnAlias

    End Function

End Class
