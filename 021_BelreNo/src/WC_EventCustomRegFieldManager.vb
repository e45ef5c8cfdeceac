' Reads and writes rows of the EventCustomRegField table for WC_EventCustomRegField objects by
' building SQL text and handing it to a WC_Data layer obtained from the inherited
' InitializeDataAccessLayer. Insert, Update and Delete run inside the inherited
' TransactionConnection and TransactionObject when those are set, and Save relies on this to group
' a whole list into one transaction. Each read method sends every row through
' MapDataReaderToObject. That method copies whichever columns the reader has and, when the two
' flags are on, attaches available values and their credit types from lists cached on this
' manager. A demo method builds sample fields in memory without any query.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_EventCustomRegFieldManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' When True, MapDataReaderToObject also fills each field's AvailableValues from a list loaded
    ''' once and kept in mlst_EventAvailableValues.
    ''' </summary>
    Private mbol_IncludeEventCustomRegFieldAvailValuesInDataMapping As Boolean = False
    ''' <summary>
    ''' Has an effect only when the available-values flag is also True, because the credit-type step
    ''' is nested inside that branch of MapDataReaderToObject.
    ''' </summary>
    Private mbol_IncludeEventCustomRegFieldAvailValuesCreditTypeInDataMapping As Boolean = False
    ''' <summary>
    ''' Cache of every available value for one event. It stays Nothing until the first row is mapped
    ''' with the flag on, and it is reused for every later row this instance maps.
    ''' </summary>
    Private mlst_EventAvailableValues As List(Of WC_EventCustomRegFieldAvailValue) = Nothing
    ''' <summary>
    ''' Kept after creation and given this manager's ConnectionString before its first query.
    ''' </summary>
    Private mobj_AvailValuesManager As WC_EventCustomRegFieldAvailValueManager = Nothing
    ''' <summary>
    ''' Cache of credit types for one event, filled on first use in the same way as
    ''' mlst_EventAvailableValues and reused for every available value mapped afterwards.
    ''' </summary>
    Private mlst_EventAvailableValuesCreditTypes As List(Of WC_EventCustomRegFieldAvailValuesCreditType) = Nothing
    Private mobj_AvailValuesCreditTypeManager As WC_EventCustomRegFieldAvailValuesCreditTypeManager = Nothing

    ''' <summary>
    ''' Set before calling a read method. Flipping it afterwards does not clear lists that are
    ''' already cached.
    ''' </summary>
    Public Property IncludeEventCustomRegFieldAvailValuesInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventCustomRegFieldAvailValuesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventCustomRegFieldAvailValuesInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Ignored unless IncludeEventCustomRegFieldAvailValuesInDataMapping is also True.
    ''' </summary>
    Public Property IncludeEventCustomRegFieldAvailValuesCreditTypeInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventCustomRegFieldAvailValuesCreditTypeInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventCustomRegFieldAvailValuesCreditTypeInDataMapping = value
        End Set
    End Property

#Region "Single Object Data Access"

    '  Insert
    Public Sub Insert(ByVal obj As WC_EventCustomRegField)
        ' On success obj.ID is replaced by the value ExecuteInsertCommand returns, so a newly
        ' added object carries its stored ID afterwards.
        Try
            ' FieldName is rewritten on the caller's object itself, not just in the SQL, so the
            ' caller sees the cleaned name after the call.
            obj.FieldName = WC_URLRewriteManager2.ClearRestrictedURLCharacters(obj.FieldName, False, False)
            ' After the URL-character pass, the two Replace steps turn a name such as "Size (S,M)"
            ' into "Size SM".
            obj.FieldName = obj.FieldName.Replace("(", "").Replace(")", "")
            obj.FieldName = obj.FieldName.Replace(",", "")
            ' DataType is stored as the Type's ToString text, so GetType(Integer) is written as
            ' "System.Int32", which MapDataReaderToObject later turns back into a Type.
            Dim SQLString As String = "Insert Into EventCustomRegField(" & _
                                        "EventID, " & _
                                        "DataType, " & _
                                        "UIControlType, " & _
                                        "FieldName, " & _
                                        "Visible, " & _
                                        "Required, " & _
                                        "StaffOnly, " & _
                                        "DisplayOrder, " & _
                                        "AvailValues, " & _
                                        "EventPriceID, " & _
                                        "Descr" & _
                                        ")VALUES(" & _
                                        obj.EventID.ToString & ", " & _
                                        WC_Data.GetStringSQLValue(obj.DataType.ToString, 100) & ", " & _
                                        WC_Data.GetStringSQLValue(obj.UIControlTypeAsString, 150) & ", " & _
                                        WC_Data.GetStringSQLValue(obj.FieldName, 150) & ", " & _
                                        obj.Visible.ToString & ", " & _
                                        obj.Required.ToString & ", " & _
                                        WC_Data.GetBooleanSQLValue(obj.StaffOnly) & ", " & _
                                        obj.DisplayOrder.ToString & ", " & _
                                        WC_Data.GetStringSQLValue(obj.AvailValues, 4000) & ", " & _
                                        obj.EventPriceID.ToString & ", " & _
                                        WC_Data.GetStringSQLValue(obj.Descr, 254) & _
                                        ")"

            ' The numeric and Visible/Required values go into the SQL text as plain ToString
            ' output. Only the string and StaffOnly values pass through the WC_Data helpers.
            Dim DAL As WC_Data = InitializeDataAccessLayer()

            ' A set TransactionConnection means Save, or another caller, owns an open connection
            ' and transaction, and the insert must join it so a rollback also undoes it.
            If TransactionConnection IsNot Nothing Then
                obj.ID = DAL.ExecuteInsertCommand(SQLString, TransactionConnection, TransactionObject)
            Else
                obj.ID = DAL.ExecuteInsertCommand(SQLString, Nothing, Nothing)
            End If

            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '  Update
    Public Sub Update(ByVal obj As WC_EventCustomRegField)
        Try
            ' Applies the same FieldName cleaning as Insert, so a name stays stable across
            ' repeated saves.
            obj.FieldName = WC_URLRewriteManager2.ClearRestrictedURLCharacters(obj.FieldName, False, False)
            obj.FieldName = obj.FieldName.Replace("(", "").Replace(")", "")
            obj.FieldName = obj.FieldName.Replace(",", "")
            ' All columns are rewritten, including EventID, and the row is matched only by obj.ID.
            ' An object whose ID matches no row changes nothing.
            Dim SQLString As String = "Update EventCustomRegField Set " & _
                                         "EventID = " & obj.EventID.ToString & ", " & _
                                         "DataType = " & WC_Data.GetStringSQLValue(obj.DataType.ToString, 100) & ", " & _
                                         "UIControlType = " & WC_Data.GetStringSQLValue(obj.UIControlTypeAsString, 150) & ", " & _
                                         "FieldName = " & WC_Data.GetStringSQLValue(obj.FieldName, 150) & ", " & _
                                         "Visible = " & obj.Visible.ToString & ", " & _
                                         "Required = " & obj.Required.ToString & ", " & _
                                         "StaffOnly = " & WC_Data.GetBooleanSQLValue(obj.StaffOnly) & ", " & _
                                         "DisplayOrder = " & obj.DisplayOrder.ToString & ", " & _
                                         "AvailValues = " & WC_Data.GetStringSQLValue(obj.AvailValues) & ", " & _
                                         "EventPriceID = " & obj.EventPriceID.ToString & ", " & _
                                         "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & _
                                         " Where ID = " & obj.ID.ToString

            Dim DAL As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                ' Joins the caller's transaction when one is active, so Save can roll this update
                ' back together with the other changes.
                DAL.ExecuteUpdateCommand(SQLString, TransactionConnection, TransactionObject)
            Else
                DAL.ExecuteUpdateCommand(SQLString, Nothing, Nothing)
            End If

            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '  Delete
    Public Sub Delete(ByVal obj As WC_EventCustomRegField)
        Try

            ' Only obj.ID is used. All other properties of the object are ignored.
            Dim SQLString As String = "Delete From EventCustomRegField Where ID = " + obj.ID.ToString

            Dim DAL As WC_Data = InitializeDataAccessLayer()

            ' Joins the active transaction, as Insert and Update do.
            If TransactionConnection IsNot Nothing Then
                DAL.ExecuteDeleteCommand(SQLString, TransactionConnection, TransactionObject)
            Else
                DAL.ExecuteDeleteCommand(SQLString, Nothing, Nothing)
            End If

            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes every field of the event except the listed IDs. An empty list deletes all fields of
    ''' the event, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub DeleteCustomRegFieldsNotSpecifiedForEvent(EventID As Integer, IDsToRetain As List(Of Integer))
        Try
            Dim SQLstring As String = "Delete From EventCustomRegField Where EventID = " & EventID.ToString
            ' With EventID 7 and IDs 3 and 5 this appends a NOT IN filter over "3,5", so only rows
            ' 3 and 5 of event 7 survive. Without the Count check an empty list would produce an
            ' empty IN clause.
            If IDsToRetain.Count > 0 Then SQLstring += " And ID not In ( " & WC_ListHelper.ConvertListToCommaSeperatedString(IDsToRetain, False) & ")"

            Dim DAL As WC_Data = InitializeDataAccessLayer()
            ' Joins the active transaction when there is one, so this cleanup can be committed or
            ' rolled back together with a Save.
            If TransactionConnection IsNot Nothing Then
                DAL.ExecuteDeleteCommand(SQLstring, TransactionConnection, TransactionObject)
            Else
                DAL.ExecuteDeleteCommand(SQLstring, Nothing, Nothing)
            End If
            DAL.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '  Save Collection
    Public Sub Save(ByVal objCollection As List(Of WC_EventCustomRegField))

        ' Save opens the connection itself, and the Finally block disposes the layer whether the
        ' loop succeeds or fails.
        Dim DAL As WC_Data = InitializeDataAccessLayer()

        DAL.Connection.Open()
        ' One transaction covers every insert, update and delete in the list, so a failure
        ' part-way rolls back the earlier changes.
        Dim SQLTransaction As SqlTransaction = DAL.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            ' Setting these inherited members makes each Insert, Update and Delete call below
            ' reuse this connection and transaction instead of running on its own.
            TransactionConnection = DAL.Connection
            TransactionObject = SQLTransaction

            For Each obj As WC_EventCustomRegField In objCollection
                'Insert new objects with ID = 0
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as Unchanged, are skipped and cause no database
                ' call.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                    Case Else

                End Select

            Next

            ' States are reset only after the commit succeeds. If any step throws, every object
            ' keeps its state, so the same list can be saved again.
            SQLTransaction.Commit()

            For Each obj As WC_EventCustomRegField In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The exception and the transaction are passed to
            ' WC_SQLTransaction.RollBackTransaction. The reset loop above is never reached on this
            ' path.
            WC_SQLTransaction.RollBackTransaction(SQLTransaction, ex)
        Finally
            DAL.Dispose()
        End Try

    End Sub

#End Region

#Region "Data Mapping"

    '  MapDataReaderToObject
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_EventCustomRegField)
        ' Every column is optional. A column missing from the reader leaves that property at its
        ' current value, so partial SELECTs can reuse this mapper.
        With obj
            ' Assign Properties vs DataReader
            If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
                .ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("EventID", DataReader) = True Then
                .EventID = WC_Data.GetDataReaderItemValue("EventID", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("DataType", DataReader) = True Then
                ' A blank DataType leaves the object's DataType as it was. Type.GetType returns
                ' Nothing for a name it cannot resolve, so DataType can be Nothing even when
                ' DataTypeAsString is set.
                Dim ColType As String = WC_Data.GetDataReaderItemValue("DataType", DataReader)
                If ColType.Trim <> "" Then
                    .DataTypeAsString = ColType
                    .DataType = System.Type.GetType(ColType)
                End If
            End If

            If WC_Data.DataReaderHasColumn("UIControlType", DataReader) = True Then
                Dim UIControlTypeEnumAsString As String = WC_Data.GetDataReaderItemValue("UIControlType", DataReader)
                ' Enum.Parse throws on text that matches no member, and on a Nothing value. Both
                ' cases are caught, which leaves UIControlType unchanged instead of failing the
                ' whole read.
                Try
                    Dim UIControlTypeEnumValue = System.Enum.Parse(GetType(WC_CustomField.UIControlTypeEnum), UIControlTypeEnumAsString)
                    If UIControlTypeEnumValue IsNot Nothing Then .UIControlType = UIControlTypeEnumValue
                Catch ex As Exception
                    'Do nothing
                End Try
            End If

            If WC_Data.DataReaderHasColumn("FieldName", DataReader) = True Then
                .FieldName = WC_Data.GetDataReaderItemValue("FieldName", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("Visible", DataReader) = True Then
                Dim VisibleValue = WC_Data.GetDataReaderItemValue("Visible", DataReader)
                .Visible = VisibleValue
            End If

            If WC_Data.DataReaderHasColumn("Required", DataReader) = True Then
                .Required = WC_Data.GetDataReaderItemValue("Required", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("StaffOnly", DataReader) = True Then
                .StaffOnly = WC_Data.GetDataReaderItemValue("StaffOnly", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("DisplayOrder", DataReader) = True Then
                .DisplayOrder = WC_Data.GetDataReaderItemValue("DisplayOrder", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("AvailValues", DataReader) = True Then
                .AvailValues = WC_Data.GetDataReaderItemValue("AvailValues", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("EventPriceID", DataReader) = True Then
                .EventPriceID = WC_Data.GetDataReaderItemValue("EventPriceID", DataReader)
            End If

            If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
                .Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
            End If

            ' The cache is loaded from the EventID of the first row mapped with the flag on. Every
            ' later row, even one from another event, is filtered from that same list.
            If IncludeEventCustomRegFieldAvailValuesInDataMapping = True Then
                If mlst_EventAvailableValues Is Nothing Then
                    mlst_EventAvailableValues = New List(Of WC_EventCustomRegFieldAvailValue)
                    mobj_AvailValuesManager = New WC_EventCustomRegFieldAvailValueManager
                    mobj_AvailValuesManager.ConnectionString = ConnectionString
                    ' Asks the value manager to include units sold before it loads the list.
                    mobj_AvailValuesManager.IncludeUnitsSold = True
                    mlst_EventAvailableValues = mobj_AvailValuesManager.GetEventCustomRegFieldAvailValuesListFromEventID(.EventID)
                End If
                ' Assigns a new filtered list per field. For a field with ID 9, only values whose
                ' EventCustomRegFieldID is 9 are kept, and a field with no match gets an empty
                ' list.
                .AvailableValues = mlst_EventAvailableValues.FindAll(Function(x) x.EventCustomRegFieldID = .ID) 'Filter the master list of availablevalues for this object
                If IncludeEventCustomRegFieldAvailValuesCreditTypeInDataMapping = True Then
                    If mlst_EventAvailableValuesCreditTypes Is Nothing Then
                        mlst_EventAvailableValuesCreditTypes = New List(Of WC_EventCustomRegFieldAvailValuesCreditType)
                        mobj_AvailValuesCreditTypeManager = New WC_EventCustomRegFieldAvailValuesCreditTypeManager
                        mobj_AvailValuesCreditTypeManager.ConnectionString = ConnectionString
                        ' Loaded once per manager instance, keyed on the EventID of the first row
                        ' that reaches this branch.
                        mlst_EventAvailableValuesCreditTypes = mobj_AvailValuesCreditTypeManager.GetEventCustomRegFieldAvailValuesCreditTypeListFromEventID(.EventID)
                    End If

                    ' Each available value receives its own filtered list, matched on
                    ' EventCustomRegFieldAvailValuesID against the value's ID.
                    For Each objAV In .AvailableValues
                        objAV.CECreditTypes = mlst_EventAvailableValuesCreditTypes.FindAll(Function(y) y.EventCustomRegFieldAvailValuesID = objAV.ID)
                    Next
                End If


            End If
        End With
    End Sub

#End Region

#Region "Other Data Access Methods"

    ''' <summary>
    ''' An empty ID list returns an empty collection without opening a reader. A Nothing list throws
    ''' on Count, and the exception passes through the Catch with the layer still disposed.
    ''' </summary>
    Public Function GetEventCustomRegFieldList(ByVal IDs As List(Of Integer)) As List(Of WC_EventCustomRegField)
        Dim objCollection As New List(Of WC_EventCustomRegField)

        Dim DAL As WC_Data = InitializeDataAccessLayer()

        Try
            If IDs.Count > 0 Then
                ' The IDs are joined straight into the IN clause. The rows come back in whatever
                ' order the database returns them, since there is no ORDER BY.
                Dim sqlString As String = "Select * From EventCustomRegField Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                DAL.OpenDataReader(sqlString, CommandType.Text, Nothing)
                While DAL.DataReader.Read()
                    Dim obj As New WC_EventCustomRegField
                    MapDataReaderToObject(DAL.DataReader, obj)
                    ' Called only after mapping is complete, so it sees every loaded value,
                    ' including any attached available values.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DAL.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DAL.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Never returns Nothing. An ID of 0 or less, or an ID with no row, yields a new, unpopulated
    ''' object, so callers must check the result themselves.
    ''' </summary>
    Public Function GetEventCustomRegField(ByVal ID As Integer) As WC_EventCustomRegField
        Dim obj As WC_EventCustomRegField = New WC_EventCustomRegField
        If ID > 0 Then
            ' Reuses the list query with a one-item list, so mapping and the flags behave exactly
            ' as they do for a multi-ID read.
            Dim objCollection As List(Of WC_EventCustomRegField) = GetEventCustomRegFieldList(WC_ListHelper.ConvertIntegerToListOfInteger(ID))
            If objCollection.Count > 0 Then
                obj = objCollection(0)
            End If
        End If
        Return obj
    End Function

    ''' <summary>
    ''' Builds four sample fields in memory only, with no query and no IDs set. Passing them to Save
    ''' would insert all four, since ID 0 forces Added.
    ''' </summary>
    Public Function GetDemoCustomFieldList(ByVal EventID As Integer) As List(Of WC_EventCustomRegField)
        Dim objCollection As New List(Of WC_EventCustomRegField)

        Dim obj As New WC_EventCustomRegField
        obj.EventID = EventID
        obj.FieldName = "Meal Choice"
        ' DataType is set as a Type object, matching what MapDataReaderToObject produces from the
        ' stored type name.
        obj.DataType = GetType(Integer)
        obj.UIControlType = WC_CustomField.UIControlTypeEnum.DropdownList
        ' Visible and Required take numbers here (-1 and 0), the same numeric kind the queries
        ' below filter on with IN lists.
        obj.Visible = -1
        obj.Required = -1
        obj.StaffOnly = False
        ' DisplayOrder runs 1 to 4, the order in which GetEventCustomRegFieldsForEventID would
        ' sort these fields once stored.
        obj.DisplayOrder = 1
        objCollection.Add(obj)

        Dim obj2 As New WC_EventCustomRegField
        obj2.EventID = EventID
        obj2.FieldName = "Testimonial"
        obj2.DataType = GetType(String)
        obj2.UIControlType = WC_CustomField.UIControlTypeEnum.TextboxMultiLine
        obj2.Visible = -1
        obj2.Required = 0
        obj2.StaffOnly = False
        obj2.DisplayOrder = 2
        objCollection.Add(obj2)

        Dim obj3 As New WC_EventCustomRegField
        obj3.EventID = EventID
        obj3.FieldName = "Contact about sponsorship"
        obj3.DataType = GetType(Boolean)
        obj3.UIControlType = WC_CustomField.UIControlTypeEnum.CheckBox
        obj3.Visible = -1
        obj3.Required = 0
        obj3.StaffOnly = False
        obj3.DisplayOrder = 3
        objCollection.Add(obj3)

        Dim obj4 As New WC_EventCustomRegField
        obj4.EventID = EventID
        obj4.FieldName = "Favorite Ice Cream Flavor"
        obj4.DataType = GetType(String)
        obj4.UIControlType = WC_CustomField.UIControlTypeEnum.DropdownList
        obj4.Visible = -1
        obj4.Required = 0
        obj4.StaffOnly = False
        obj4.DisplayOrder = 4
        objCollection.Add(obj4)

        Return objCollection
    End Function

    ''' <summary>
    ''' An EventID of 0 or less returns an empty list without a query. Results are sorted by
    ''' DisplayOrder.
    ''' </summary>
    Public Function GetEventCustomRegFieldsForEventID(ByVal EventID As Integer) As List(Of WC_EventCustomRegField)
        Dim objCollection As New List(Of WC_EventCustomRegField)
        If EventID > 0 Then
            Dim DAL As WC_Data = InitializeDataAccessLayer()
            Try
                ' EventID is an Integer, so its ToString output is the only text added to this
                ' query.
                Dim sqlString As String = "Select * From EventCustomRegField Where EventID = " + EventID.ToString + " ORDER BY DisplayOrder"
                DAL.OpenDataReader(sqlString, CommandType.Text, Nothing)
                While DAL.DataReader.Read()
                    Dim obj As New WC_EventCustomRegField
                    MapDataReaderToObject(DAL.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DAL.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                DAL.Dispose()
            End Try
        End If
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns the event's shared fields, those with EventPriceID 0, plus fields tied to this
    ''' price. For price 12 of event 7, that means event 7's fields whose EventPriceID is 0 or 12,
    ''' sorted by DisplayOrder.
    ''' </summary>
    Public Function GetEventCustomRegFieldsForEventPriceID(ByVal EventPriceID As Integer) As List(Of WC_EventCustomRegField)
        Dim objCollection As New List(Of WC_EventCustomRegField)
        If EventPriceID > 0 Then
            Dim DAL As WC_Data = InitializeDataAccessLayer()
            Try
                ' The event is found through the EventPrice subquery. A price ID with no
                ' EventPrice row makes the EventID comparison match nothing, and the result is
                ' empty.
                Dim sqlString As String = "Select * From EventCustomRegField Where (EventCustomRegField.EventPriceID = 0 OR EventCustomRegField.EventPriceID = @EventPriceID) and EventCustomRegField.EventID = (select top 1 EventPrice.EventID From EventPrice Where EventPrice.EventPriceID = @EventPriceID) ORDER BY DisplayOrder"
                ' The parameter is declared before it is given a value, and both happen before
                ' OpenDataReader runs the command.
                DAL.AddParameterToSQLCommand("@EventPriceID", SqlDbType.Int)
                DAL.SetSQLCommandParameterValue("@EventPriceID", EventPriceID)
                DAL.OpenDataReader(sqlString, CommandType.Text, Nothing)
                While DAL.DataReader.Read()
                    Dim obj As New WC_EventCustomRegField
                    MapDataReaderToObject(DAL.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DAL.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                DAL.Dispose()
            End Try
        End If
        Return objCollection
    End Function

    ''' <summary>
    ''' Uses the same price-and-event filter as GetEventCustomRegFieldsForEventPriceID, but keeps
    ''' only fields whose Visible is 1 or 3. Rows come back in no fixed order, since there is no
    ''' ORDER BY.
    ''' </summary>
    Public Function GetEventCustomRegFieldsForSignUpsForEventPriceID(ByVal EventPriceID As Integer) As List(Of WC_EventCustomRegField)
        Dim objCollection As New List(Of WC_EventCustomRegField)
        If EventPriceID > 0 Then
            Dim DAL As WC_Data = InitializeDataAccessLayer()
            Try
                ' A field with Visible 3 matches both this query and the attendee query below.
                Dim sqlString As String = "Select * From EventCustomRegField Where Visible in(1,3) And (EventCustomRegField.EventPriceID = 0 OR EventCustomRegField.EventPriceID = @EventPriceID) and EventCustomRegField.EventID = (select top 1 EventPrice.EventID From EventPrice Where EventPrice.EventPriceID = @EventPriceID)"
                DAL.AddParameterToSQLCommand("@EventPriceID", SqlDbType.Int)
                DAL.SetSQLCommandParameterValue("@EventPriceID", EventPriceID)
                DAL.OpenDataReader(sqlString, CommandType.Text, Nothing)

                While DAL.DataReader.Read()
                    Dim obj As New WC_EventCustomRegField
                    MapDataReaderToObject(DAL.DataReader, obj)
                    ' The loop body is identical to the other read methods, so the flags and
                    ' caches behave the same here.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DAL.CloseDataReader()

            Catch ex As Exception
                Throw ex
            Finally
                DAL.Dispose()
            End Try
        End If

        Return objCollection
    End Function

    ''' <summary>
    ''' Keeps fields whose Visible is 2 or 3 for the given price's event, including the event-wide
    ''' fields with EventPriceID 0. Rows are not sorted.
    ''' </summary>
    Public Function GetEventCustomRegFieldsForAttendeesForEventPriceID(ByVal EventPriceID As Integer) As List(Of WC_EventCustomRegField)
        Dim objCollection As New List(Of WC_EventCustomRegField)
        If EventPriceID > 0 Then
            Dim DAL As WC_Data = InitializeDataAccessLayer()
            Try
                ' Only the Visible list differs from the sign-up query. A value of 3 appears in
                ' both lists.
                Dim sqlString As String = "Select * From EventCustomRegField Where Visible in(2,3) And (EventCustomRegField.EventPriceID = 0 OR EventCustomRegField.EventPriceID = @EventPriceID) and EventCustomRegField.EventID = (select top 1 EventPrice.EventID From EventPrice Where EventPrice.EventPriceID = @EventPriceID)"
                DAL.AddParameterToSQLCommand("@EventPriceID", SqlDbType.Int)
                DAL.SetSQLCommandParameterValue("@EventPriceID", EventPriceID)
                DAL.OpenDataReader(sqlString, CommandType.Text, Nothing)

                While DAL.DataReader.Read()
                    Dim obj As New WC_EventCustomRegField
                    MapDataReaderToObject(DAL.DataReader, obj)
                    ' Called after mapping, the same as in every other read method of this
                    ' manager.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DAL.CloseDataReader()

            Catch ex As Exception
                Throw ex
            Finally
                DAL.Dispose()
            End Try
        End If

        Return objCollection
    End Function
#End Region
End Class
