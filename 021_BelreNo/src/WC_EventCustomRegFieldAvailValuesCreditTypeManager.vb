' Stores and loads rows of EventCustomRegFieldAvailValuesCreditType by building SQL text from
' object values and running it through a WC_Data layer from InitializeDataAccessLayer. Insert,
' Update and Delete each check the inherited TransactionConnection: when it is set they run on
' that connection with TransactionObject, otherwise they pass Nothing for both. Save sets those
' two fields itself, opens one transaction, routes each object to Insert, Update or Delete by its
' ObjectCollectionState, and marks the objects Unchanged only after the commit. The four read
' methods share one loop: open a reader, fill a new object with MapDataReaderToObject, record its
' values as original, and add it to the list.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_EventCustomRegFieldAvailValuesCreditTypeManager
    Inherits WC_DataManagerBase

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Numeric fields go into the VALUES list unquoted through ToString, in the same order as the
    ''' column list, while IRSProgramNumber goes through GetStringSQLValue with a length of 512. The
    ''' value returned by ExecuteInsertCommand is written back to obj.ID, so a later Upsert of the
    ''' same object goes to Update whenever that value is above zero.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_EventCustomRegFieldAvailValuesCreditType)
        Try
            Dim SQL As String = "Insert Into EventCustomRegFieldAvailValuesCreditType" & _
                               "(EventCustomRegFieldAvailValuesID, CECreditTypeID, Credits, IRSProgramNumber)" & _
                               "VALUES(" & _
                                obj.EventCustomRegFieldAvailValuesID.ToString & ", " & _
                                obj.CECreditTypeID.ToString & ", " & _
                                obj.Credits.ToString & ", " & _
                               WC_Data.GetStringSQLValue(obj.IRSProgramNumber, 512) & _
                               ")"
            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            ' Inside Save this branch is taken, so the insert joins the open transaction; a caller
            ' that never set TransactionConnection gets a standalone command.
            If Me.TransactionConnection IsNot Nothing Then
                obj.ID = DataLayer.ExecuteInsertCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.ID = DataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' All four data columns are overwritten with the object's current values, and the row is
    ''' chosen only by obj.ID, so the ID must already hold a stored row's key for anything to
    ''' change.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_EventCustomRegFieldAvailValuesCreditType)
        Try
            Dim SQL As String = "Update EventCustomRegFieldAvailValuesCreditType" & _
                                " Set EventCustomRegFieldAvailValuesID = " & obj.EventCustomRegFieldAvailValuesID.ToString & ", " & _
                                "CECreditTypeID = " & obj.CECreditTypeID.ToString & ", " & _
                                "Credits = " & obj.Credits.ToString & ", " & _
                                "IRSProgramNumber = " & WC_Data.GetStringSQLValue(obj.IRSProgramNumber, 512) & _
                                " Where ID = " & obj.ID.ToString
            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            If Me.TransactionConnection IsNot Nothing Then
                DataLayer.ExecuteUpdateCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The split is on ID &gt; 0: for example, ID 15 goes to Update, while ID 0 or any negative ID
    ''' goes to Insert. Save instead forces Added only when ID = 0, so the two methods treat
    ''' negative IDs differently.
    ''' </summary>
    Public Sub Upsert(ByVal obj As WC_EventCustomRegFieldAvailValuesCreditType)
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
    ''' Only obj.ID is used to pick the row; the object's other properties play no part in the
    ''' delete.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_EventCustomRegFieldAvailValuesCreditType)
        Try
            Dim SQL As String = "Delete From EventCustomRegFieldAvailValuesCreditType" & _
                                " Where ID = " & obj.ID.ToString
            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            If Me.TransactionConnection IsNot Nothing Then
                DataLayer.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes credit-type rows whose available value belongs to any custom registration field of
    ''' the given event, keeping those whose own ID is in IDsToRetain. With an empty list no filter
    ''' is added, so every such row for the event is deleted. A Nothing list fails on Count and the
    ''' exception is rethrown.
    ''' </summary>
    Public Sub DeleteCustomRegFieldAvailValuesCreditTypeNotSpecifiedForEvent(ByVal EventID As Integer, ByVal IDsToRetain As List(Of Integer))

        Try
            Dim SQL As String = "Delete From EventCustomRegFieldAvailValuesCreditType"
            SQL &= " Where EventCustomRegFieldAvailValuesID IN(Select EventCustomRegFieldAvailValues.ID From EventCustomRegFieldAvailValues Inner Join EventCustomRegField ON EventCustomRegFieldAvailValues.EventCustomRegFieldID = EventCustomRegField.ID Where EventCustomRegField.EventID = " & EventID.ToString
            If IDsToRetain.Count > 0 Then
                ' This clause sits inside the subquery's parentheses, and because the column is
                ' qualified with the outer table name it tests the ID of the row being deleted.
                ' For EventID 5 and IDsToRetain {3, 7}, the text becomes "...EventID = 5 And
                ' EventCustomRegFieldAvailValuesCreditType.ID not In ( " followed by the list text
                ' from ConvertListToCommaSeperatedString, then ")".
                SQL &= " And EventCustomRegFieldAvailValuesCreditType.ID not In ( " & WC_ListHelper.ConvertListToCommaSeperatedString(IDsToRetain, False) & ")"
            End If
            ' This closes the IN subquery opened on the Where line, so it must come after the
            ' optional retain clause.
            SQL &= ")"

            Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
            If Me.TransactionConnection IsNot Nothing Then
                DataLayer.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves a whole collection in one transaction on one connection, so the inserts, updates and
    ''' deletes either all commit or are all handed to the rollback helper.
    ''' </summary>
    Public Sub Save(ByVal objCollection As System.Collections.Generic.List(Of WC_EventCustomRegFieldAvailValuesCreditType))
        Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
        ' The connection is opened here because BeginTransaction on a SqlConnection needs an open
        ' connection.
        DataLayer.Connection.Open()
        Dim TransactionObj As SqlTransaction = DataLayer.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
        Try
            'Set the transaction pointers
            Me.TransactionConnection = DataLayer.Connection
            Me.TransactionObject = TransactionObj

            For Each obj As WC_EventCustomRegFieldAvailValuesCreditType In objCollection
                ' An object with ID 0 is always treated as Added, even if it was marked Modified
                ' or Removed. Objects in the Unchanged state match no Case and are skipped.
                If obj.ID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj)
                End Select
            Next
            ' The commit runs only after every object has been handled; an exception from any of
            ' them jumps to the Catch before anything is committed.
            TransactionObj.Commit()

            'Mark all objects as saved
            For Each obj As WC_EventCustomRegFieldAvailValuesCreditType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The exception and the transaction are both passed to
            ' WC_SQLTransaction.RollBackTransaction, and Finally disposes the data layer on both
            ' paths.
            WC_SQLTransaction.RollBackTransaction(TransactionObj, ex)
        Finally
            DataLayer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An empty IDs list returns an empty list without querying. The left outer join keeps
    ''' credit-type rows that have no matching CE_CreditType, and CECreditType is then read from a
    ''' null column.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesCreditTypeList(ByVal IDs As List(Of Integer)) As List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Dim objList As New List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
        Try
            If IDs.Count > 0 Then
                Dim SQL As String = "Select CE_CreditType.CECreditType, EventCustomRegFieldAvailValuesCreditType.*  From EventCustomRegFieldAvailValuesCreditType Left Outer Join CE_CreditType On EventCustomRegFieldAvailValuesCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                DataLayer.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
                Do While (DataLayer.DataReader.Read())
                    Dim obj As New WC_EventCustomRegFieldAvailValuesCreditType
                    Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                    ' Runs after mapping, so the object's original values are the ones just read
                    ' from the database.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                ' The reader is closed only on the path that opened it, and the data layer is
                ' disposed in Finally either way.
                DataLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Returns rows for one available value. An ID of zero or less skips the query and yields an
    ''' empty list.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesCreditTypeListFromEventCustomRegFieldAvailValuesID(ByVal EventCustomRegFieldAvailValuesID As Integer) As List(Of WC_EventCustomRegFieldAvailValuesCreditType)

        Dim objList As New List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
        Try
            If EventCustomRegFieldAvailValuesID > 0 Then
                Dim SQL As String = "Select CE_CreditType.CECreditType, EventCustomRegFieldAvailValuesCreditType.*  From EventCustomRegFieldAvailValuesCreditType Left Outer Join CE_CreditType On EventCustomRegFieldAvailValuesCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID Where EventCustomRegFieldAvailValuesID = " & EventCustomRegFieldAvailValuesID.ToString
                DataLayer.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
                Do While (DataLayer.DataReader.Read())
                    Dim obj As New WC_EventCustomRegFieldAvailValuesCreditType
                    Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                DataLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Walks from the credit-type row to its available value and then to its custom registration
    ''' field, so rows whose available value or field has no match drop out of the inner joins. An
    ''' EventID of zero or less returns an empty list.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesCreditTypeListFromEventID(ByVal EventID As Integer) As List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Dim objList As New List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
        Try
            If EventID > 0 Then
                Dim SQL As String = "Select CE_CreditType.CECreditType, EventCustomRegFieldAvailValuesCreditType.*" &
                                    " From EventCustomRegFieldAvailValuesCreditType" &
                                    " Inner Join EventCustomRegFieldAvailValues " &
                                    " On EventCustomRegFieldAvailValuesCreditType.EventCustomRegFieldAvailValuesID = EventCustomRegFieldAvailValues.ID" &
                                    " Inner Join EventCustomRegField On EventCustomRegFieldID = EventCustomRegField.ID" &
                                    " Left Outer Join CE_CreditType On EventCustomRegFieldAvailValuesCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID" &
                                    " Where EventCustomRegField.EventID = " & EventID.ToString
                DataLayer.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
                Do While (DataLayer.DataReader.Read())
                    Dim obj As New WC_EventCustomRegFieldAvailValuesCreditType
                    Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                DataLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' The subquery collects every available-value ID under the given field, and credit-type rows
    ''' for any of them are returned. A field ID of zero or less returns an empty list.
    ''' </summary>
    Public Function GetEventCustomRegFieldAvailValuesCreditTypeListFromCustomRegFieldID(ByVal EventCustomRegFieldID As Integer) As List(Of WC_EventCustomRegFieldAvailValuesCreditType)

        Dim objList As New List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Dim DataLayer As WC_Data = Me.InitializeDataAccessLayer
        Try
            If EventCustomRegFieldID > 0 Then
                Dim SQL As String = "Select CE_CreditType.CECreditType, EventCustomRegFieldAvailValuesCreditType.*  From EventCustomRegFieldAvailValuesCreditType Left Outer Join CE_CreditType On EventCustomRegFieldAvailValuesCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID Where EventCustomRegFieldAvailValuesID in (Select EventCustomRegFieldAvailValues.ID From EventCustomRegFieldAvailValues Where EventCustomRegFieldID = " & EventCustomRegFieldID.ToString & ")"
                DataLayer.OpenDataReader(SQL, System.Data.CommandType.Text, Nothing)
                Do While (DataLayer.DataReader.Read())
                    Dim obj As New WC_EventCustomRegFieldAvailValuesCreditType
                    Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                Loop
                DataLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has a column of that name, so a query that omits a
    ''' column leaves that property unchanged. Columns are matched by name, which is why the read
    ''' queries can list CECreditType before the table's own columns.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_EventCustomRegFieldAvailValuesCreditType)

        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        If WC_Data.DataReaderHasColumn("EventCustomRegFieldAvailValuesID", DataReader) = True Then obj.EventCustomRegFieldAvailValuesID = WC_Data.GetDataReaderItemValue("EventCustomRegFieldAvailValuesID", DataReader)
        If WC_Data.DataReaderHasColumn("CECreditTypeID", DataReader) = True Then obj.CECreditTypeID = WC_Data.GetDataReaderItemValue("CECreditTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("Credits", DataReader) = True Then obj.Credits = WC_Data.GetDataReaderItemValue("Credits", DataReader)
        If WC_Data.DataReaderHasColumn("CECreditType", DataReader) = True Then obj.CECreditType = WC_Data.GetDataReaderItemValue("CECreditType", DataReader)
        If WC_Data.DataReaderHasColumn("IRSProgramNumber", DataReader) = True Then obj.IRSProgramNumber = WC_Data.GetDataReaderItemValue("IRSProgramNumber", DataReader)

    End Sub
End Class
