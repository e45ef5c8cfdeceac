' Reads and writes the rows that link an event price to affiliation codes, turning each row into a
' WC_EventPriceAffCode and back. Insert, Update and Delete each build one SQL statement from the
' object's values and run it either alone or inside a caller's connection and transaction. Save
' opens one connection and one transaction and routes every object in a list to one of those three
' by its collection state. The lookups all go through the IN-list queries, whose rows pass through
' MapDataReaderToObject before being returned.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_EventPriceAffCodeManager
    Inherits WC_DataManagerBase

#Region "CRUD"
    ''' <summary>
    ''' Writes the object's EventPriceID and AffCode as a new row, then stores the value returned by
    ''' ExecuteInsertCommand in obj.ID, which is the key that Update and Delete later use.
    ''' </summary>
    Public Sub Insert(obj As WC_EventPriceAffCode, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim sql = "Insert Into EventPriceAffCodes" + _
                                "(EventPriceID, AffCode)" + _
                                "VALUES(" + _
                                obj.EventPriceID.ToString() + ", " + _
                                WC_Data.GetStringSQLValue(obj.AffCode) + _
                                ")"

            Dim _Data As WC_Data = InitializeDataAccessLayer()

            ' A connection is only passed by Save, which also passes its transaction, so the
            ' statement joins that open transaction; otherwise the data layer runs it on its own.
            If TransactionConnection IsNot Nothing Then
                obj.ID = _Data.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.ID = _Data.ExecuteInsertCommand(sql)
            End If

            _Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites both columns of the row whose ID matches obj.ID; with an ID that matches no row,
    ''' the statement changes nothing and no error comes from the SQL itself.
    ''' </summary>
    Public Sub Update(obj As WC_EventPriceAffCode, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim sql = "Update EventPriceAffCodes " + _
                    "Set EventPriceID = " + _
                    obj.EventPriceID.ToString() + ", " + _
                    "AffCode = " + _
                    WC_Data.GetStringSQLValue(obj.AffCode) + " " + _
                    "Where ID = " + _
                    obj.ID.ToString()

            Dim _Data As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                _Data.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                _Data.ExecuteUpdateCommand(sql)
            End If

            _Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the single row keyed by obj.ID, either inside the caller's transaction or on its
    ''' own.
    ''' </summary>
    Public Sub Delete(obj As WC_EventPriceAffCode, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim sql = "Delete From EventPriceAffCodes Where ID = " + obj.ID.ToString()
            Dim _Data As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                _Data.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                _Data.ExecuteDeleteCommand(sql)
            End If

            _Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current links for one event price and deletes each one whose row ID is not in the
    ''' retain list, so an empty list removes them all. Links are loaded through the Affiliation
    ''' join, so a row whose AffCode has no Affiliation match is never seen here and is left in
    ''' place.
    ''' </summary>
    Public Sub DeleteEventPriceAffCodeNotSpecifiedForEventPriceID(EventPriceID As Integer, EventPriceAffCodeIDsToRetain As Generic.List(Of Integer))
        For Each _EventPriceAffCode In GetEventPriceAffCodesListFromEventPriceID(EventPriceID)
            If Not EventPriceAffCodeIDsToRetain.Contains(_EventPriceAffCode.ID) Then
                Delete(_EventPriceAffCode, TransactionConnection, TransactionObject)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves a whole list in one ReadUncommitted transaction, so either every insert, update and
    ''' delete in the list takes effect or, on failure, all are rolled back together.
    ''' </summary>
    Public Sub Save(objCollection As Generic.List(Of WC_EventPriceAffCode))
        Dim _Data As WC_Data = InitializeDataAccessLayer()

        ' Establish Connection
        _Data.Connection.Open()
        ' Start Transaction
        Dim _SqlTransaction As SqlTransaction = _Data.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each _objCustomSuggestedReplacement As WC_EventPriceAffCode In objCollection
                ' Any object with ID 0 is treated as new whatever its recorded state, so a new
                ' object marked Modified is still inserted rather than updated against a missing
                ' row.
                If _objCustomSuggestedReplacement.ID = 0 Then _objCustomSuggestedReplacement.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                ' Objects in any other state, such as Unchanged, match no case and cause no SQL.
                Select Case _objCustomSuggestedReplacement.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(_objCustomSuggestedReplacement, _Data.Connection, _SqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(_objCustomSuggestedReplacement, _Data.Connection, _SqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(_objCustomSuggestedReplacement, _Data.Connection, _SqlTransaction)
                End Select
            Next

            ' States are reset only after the commit succeeds, so after a failure the objects keep
            ' their Added, Modified or Removed state and the same list can be saved again.
            _SqlTransaction.Commit()

            For Each _objCustomSuggestedReplacement As WC_EventPriceAffCode In objCollection
                _objCustomSuggestedReplacement.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' On any error the whole transaction is rolled back, and the loop that resets states
            ' is skipped.
            WC_SQLTransaction.RollBackTransaction(_SqlTransaction, ex)
        Finally
            _Data.Dispose()
        End Try
    End Sub
#End Region

#Region "GET"

    ''' <summary>
    ''' Fetches link rows by their own IDs. The result comes back empty, not Nothing, when no IDs
    ''' are given or none match.
    ''' </summary>
    Public Function GetEventPriceAffCodesList(IDs As Generic.List(Of Integer)) As Generic.List(Of WC_EventPriceAffCode)
        Dim objList As New Generic.List(Of WC_EventPriceAffCode)
        Dim sql As String

        Dim _Data As WC_Data = InitializeDataAccessLayer()

        Try
            ' Skipping the query for an empty list avoids building "in ()", which SQL Server
            ' rejects as a syntax error.
            If IDs.Count > 0 Then
                ' The inner join takes AffCode and AffID from Affiliation, so only rows whose code
                ' exists there are returned; for example IDs 4 and 9, where 9's code has no
                ' Affiliation row, return one object.
                sql = "Select EventPriceAffCodes.ID, EventPriceAffCodes.EventPriceID, Affiliation.AffCode, Affiliation.AffID From EventPriceAffCodes inner join Affiliation on EventPriceAffCodes.AffCode = Affiliation.AffCode Where EventPriceAffCodes.ID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(IDs) + ")"

                _Data.OpenDataReader(sql)
                While _Data.DataReader.Read
                    Dim obj As New WC_EventPriceAffCode
                    MapDataReaderToObject(_Data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                End While
                _Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Wraps the list query for a single ID and returns its first match, or a newly constructed
    ''' object rather than Nothing when no row matches, so callers must check the returned ID.
    ''' </summary>
    Public Function GetEventPriceAffCode(ID As Integer) As WC_EventPriceAffCode
        Dim obj As New WC_EventPriceAffCode
        Dim objList As New Generic.List(Of WC_EventPriceAffCode)
        Dim IDs As New Generic.List(Of Integer)
        Dim _Data = InitializeDataAccessLayer()
        Try

            IDs.Add(ID)
            objList = GetEventPriceAffCodesList(IDs)

            If objList.Count > 0 Then
                obj = objList(0)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return obj
    End Function

    ''' <summary>
    ''' Same mapping as GetEventPriceAffCodesList but keyed on EventPriceID, so one ID can return
    ''' many rows. NOLOCK reads do not wait on other transactions and can see their uncommitted
    ''' changes.
    ''' </summary>
    Public Function GetEventPriceAffCodesListFromEventPriceIDs(EventPriceIDs As Generic.List(Of Integer)) As Generic.List(Of WC_EventPriceAffCode)
        Dim objList As New Generic.List(Of WC_EventPriceAffCode)
        Dim sql As String

        Dim _Data As WC_Data = InitializeDataAccessLayer()

        Try
            If EventPriceIDs.Count > 0 Then
                sql = "Select EventPriceAffCodes.ID, EventPriceAffCodes.EventPriceID, Affiliation.AffCode, Affiliation.AffID From EventPriceAffCodes WITH (NOLOCK)" + _
                                " inner join Affiliation WITH (NOLOCK) on EventPriceAffCodes.AffCode = Affiliation.AffCode " + _
                                "Where EventPriceAffCodes.EventPriceID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(EventPriceIDs) + ")"

                _Data.OpenDataReader(sql)
                While _Data.DataReader.Read
                    Dim obj As New WC_EventPriceAffCode
                    MapDataReaderToObject(_Data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                End While
                _Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Single-ID convenience over GetEventPriceAffCodesListFromEventPriceIDs; this is the list
    ''' DeleteEventPriceAffCodeNotSpecifiedForEventPriceID works from.
    ''' </summary>
    Public Function GetEventPriceAffCodesListFromEventPriceID(EventPriceID As Integer) As Generic.List(Of WC_EventPriceAffCode)
        Dim objList As New Generic.List(Of WC_EventPriceAffCode)
        Dim _Data = InitializeDataAccessLayer()

        Try
            Dim iEventPriceIDs As New Generic.List(Of Integer)
            iEventPriceIDs.Add(EventPriceID)

            objList = GetEventPriceAffCodesListFromEventPriceIDs(iEventPriceIDs)
        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return objList
    End Function

    '**********************************************************************************************************************************************************************************************
    'This function gets a SQLDataReader passed to it.  It reads each column from the sqlDataReader and then writes it to the _WC_EventPriceAffCode object
    '**********************************************************************************************************************************************************************************************
    Public Shared Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_EventPriceAffCode)
        ' Each property is set only when the reader has that column, so a query that selects fewer
        ' columns leaves the other properties at whatever the object already held.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        If WC_Data.DataReaderHasColumn("EventPriceID", DataReader) = True Then obj.EventPriceID = WC_Data.GetDataReaderItemValue("EventPriceID", DataReader)
        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then obj.AffCode = WC_Data.GetDataReaderItemValue("AffCode", DataReader)
        If WC_Data.DataReaderHasColumn("AffID", DataReader) = True Then obj.AffID = WC_Data.GetDataReaderItemValue("AffID", DataReader)
    End Sub

#End Region


End Class
