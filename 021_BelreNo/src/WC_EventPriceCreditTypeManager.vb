' Persists the credits granted by an event price for each CE credit type, and answers totals and
' per-credit-type questions about events and attendees. The CRUD and Save path mirrors the other
' price-link managers: Insert, Update and Delete build one statement each and can join a caller's
' transaction, and Save drives all three from each object's collection state inside one
' transaction. The list lookups join CE_CreditType to add the credit type's name and map each row
' through MapDataReaderToObject. The remaining functions run their own aggregate or union queries
' and return either a number or name-and-value pairs.
Imports System.Data.SqlClient
Imports WelviNo


Public Class WC_EventPriceCreditTypeManager
    Inherits WC_DataManagerBase

#Region "CRUD"
    ''' <summary>
    ''' Inserts the four columns and stores the value returned by ExecuteInsertCommand as
    ''' EventPriceCreditTypeID, which is the key that Update and Delete use.
    ''' </summary>
    Public Sub Insert(obj As WC_EventPriceCreditType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim sql = "Insert Into EventPriceCreditType" + _
                                "(CECreditTypeID, EventPriceID, Credits, IRSProgramNumber)" + _
                                "VALUES(" + _
                                obj.CECreditTypeID.ToString() + ", " + _
                                obj.EventPriceID.ToString() + ", " + _
                                obj.Credits.ToString() + ", " + _
                                WC_Data.GetStringSQLValue(obj.IRSProgramNumber, 512) + _
                                ")"

            Dim _Data As New WC_Data("")

            If TransactionConnection IsNot Nothing Then
                obj.EventPriceCreditTypeID = _Data.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.EventPriceCreditTypeID = _Data.ExecuteInsertCommand(sql)
            End If

            _Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites all four columns of the row keyed by EventPriceCreditTypeID, inside the caller's
    ''' transaction when a connection is passed.
    ''' </summary>
    Public Sub Update(obj As WC_EventPriceCreditType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim sql = "Update EventPriceCreditType " + _
                    "Set CECreditTypeID = " + _
                    obj.CECreditTypeID.ToString() + ", " + _
                    "EventPriceID = " + _
                    obj.EventPriceID.ToString() + ", " + _
                    "Credits = " + _
                    obj.Credits.ToString() + ", " + _
                    "IRSProgramNumber = " + _
                    WC_Data.GetStringSQLValue(obj.IRSProgramNumber, 512) + _
                    " Where EventPriceCreditTypeID = " + _
                    obj.EventPriceCreditTypeID.ToString()

            Dim _Data As New WC_Data("")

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
    ''' Removes one row by EventPriceCreditTypeID, either inside the caller's transaction or on its
    ''' own.
    ''' </summary>
    Public Sub Delete(obj As WC_EventPriceCreditType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim sql = "Delete From EventPriceCreditType Where EventPriceCreditTypeID = " + obj.EventPriceCreditTypeID.ToString
            Dim _Data As New WC_Data("")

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
    ''' Loads the rows for one event price and deletes each one whose CECreditTypeID is not in the
    ''' supplied list, so the list is matched against credit type IDs rather than against the row
    ''' keys. An empty list deletes every row for that price.
    ''' </summary>
    Public Sub DeleteEventPriceCreditTypeNotSpecifiedForEventPriceID(EventPriceID As Integer, EventPriceCreditTypeIDsToRetain As Generic.List(Of Integer))
        For Each _EventPriceCreditType In GetEventPriceCreditTypeListFromEventPriceID(EventPriceID)
            If Not EventPriceCreditTypeIDsToRetain.Contains(_EventPriceCreditType.CECreditTypeID) Then
                Delete(_EventPriceCreditType, TransactionConnection, TransactionObject)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies Added, Modified and Removed objects in one ReadUncommitted transaction, so the batch
    ''' is committed or rolled back as a unit.
    ''' </summary>
    Public Sub Save(objCollection As Generic.List(Of WC_EventPriceCreditType))
        Dim _Data As New WC_Data("")

        'Establish Connection
        _Data.Connection.Open()
        'Start Transaction
        Dim _SqlTransaction As SqlTransaction = _Data.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each _objCustomSuggestedReplacement As WC_EventPriceCreditType In objCollection
                ' A zero key forces the object to be inserted, whatever its state was.
                If _objCustomSuggestedReplacement.EventPriceCreditTypeID = 0 Then _objCustomSuggestedReplacement.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added

                Select Case _objCustomSuggestedReplacement.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(_objCustomSuggestedReplacement, _Data.Connection, _SqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(_objCustomSuggestedReplacement, _Data.Connection, _SqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(_objCustomSuggestedReplacement, _Data.Connection, _SqlTransaction)
                End Select
            Next

            ' States are set back to Unchanged only after a successful commit, so a failed batch
            ' keeps its pending states and can be retried.
            _SqlTransaction.Commit()

            For Each _objCustomSuggestedReplacement As WC_EventPriceCreditType In objCollection
                _objCustomSuggestedReplacement.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' Any failure in the loop or the commit rolls back every statement in the batch, and
            ' the state reset is skipped.
            WC_SQLTransaction.RollBackTransaction(_SqlTransaction, ex)
        Finally
            _Data.Dispose()
        End Try
    End Sub
#End Region

#Region "GET"

    ''' <summary>
    ''' Looks rows up by their own keys and returns an empty list, not Nothing, for no IDs or no
    ''' matches.
    ''' </summary>
    Public Function GetEventPriceCreditTypeList(EventPriceCreditTypeIDs As Generic.List(Of Integer)) As Generic.List(Of WC_EventPriceCreditType)
        Dim objList As New Generic.List(Of WC_EventPriceCreditType)
        Dim sql As String

        Dim _Data As New WC_Data("")

        Try
            ' Skipping the query for an empty list avoids an empty "in ()", which SQL Server
            ' rejects.
            If EventPriceCreditTypeIDs.Count > 0 Then
                ' The inner join adds CECreditType, so a row whose credit type is missing from
                ' CE_CreditType is not returned.
                sql = "Select EventPriceCreditType.*, CE_CreditType.CECreditType From EventPriceCreditType WITH (NOLOCK) Inner Join CE_CreditType WITH (NOLOCK) On EventPriceCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID Where EventPriceCreditTypeID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(EventPriceCreditTypeIDs) + ")"

                _Data.OpenDataReader(sql)
                While _Data.DataReader.Read
                    Dim obj As New WC_EventPriceCreditType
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
    ''' Same query shape keyed on EventPriceID, so one price ID can return one row per credit type.
    ''' </summary>
    Public Function GetEventPriceCreditTypeListFromEventPriceIDs(EventPriceIDs As Generic.List(Of Integer)) As Generic.List(Of WC_EventPriceCreditType)
        Dim objList As New Generic.List(Of WC_EventPriceCreditType)
        Dim sql As String

        Dim _Data As New WC_Data("")

        Try
            If EventPriceIDs.Count > 0 Then
                sql = "Select EventPriceCreditType.*, CE_CreditType.CECreditType From EventPriceCreditType WITH (NOLOCK) Inner Join CE_CreditType WITH (NOLOCK) On EventPriceCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID Where EventPriceID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(EventPriceIDs) + ")"

                _Data.OpenDataReader(sql)
                While _Data.DataReader.Read
                    Dim obj As New WC_EventPriceCreditType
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
    ''' Single-ID wrapper used by DeleteEventPriceCreditTypeNotSpecifiedForEventPriceID.
    ''' </summary>
    Public Function GetEventPriceCreditTypeListFromEventPriceID(EventPriceID As Integer) As Generic.List(Of WC_EventPriceCreditType)
        Dim objList As New Generic.List(Of WC_EventPriceCreditType)
        Dim _Data As New WC_Data("")

        Try
            Dim iEventPriceIDs As New Generic.List(Of Integer)
            iEventPriceIDs.Add(EventPriceID)

            objList = GetEventPriceCreditTypeListFromEventPriceIDs(iEventPriceIDs)
        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' Returns the first match for one key, or a newly constructed object rather than Nothing when
    ''' none is found.
    ''' </summary>
    Public Function GetEventPriceCreditType(EventPriceCreditTypeID As Integer) As WC_EventPriceCreditType
        Dim obj As New WC_EventPriceCreditType
        Dim objList As New Generic.List(Of WC_EventPriceCreditType)
        Dim _Data As New WC_Data("")

        Try
            Dim discIDs As New Generic.List(Of Integer)
            discIDs.Add(EventPriceCreditTypeID)
            objList = GetEventPriceCreditTypeList(discIDs)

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


    Public Shared Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_EventPriceCreditType)
        ' Columns are copied only when present, so EventPriceCreditType.* plus CECreditType fills
        ' all six properties, while a narrower query leaves the rest untouched.
        If WC_Data.DataReaderHasColumn("EventPriceCreditTypeID", DataReader) = True Then obj.EventPriceCreditTypeID = WC_Data.GetDataReaderItemValue("EventPriceCreditTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("CECreditTypeID", DataReader) = True Then obj.CECreditTypeID = WC_Data.GetDataReaderItemValue("CECreditTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("EventPriceID", DataReader) = True Then obj.EventPriceID = WC_Data.GetDataReaderItemValue("EventPriceID", DataReader)
        If WC_Data.DataReaderHasColumn("Credits", DataReader) = True Then obj.Credits = WC_Data.GetDataReaderItemValue("Credits", DataReader)
        If WC_Data.DataReaderHasColumn("IRSProgramNumber", DataReader) = True Then obj.IRSProgramNumber = WC_Data.GetDataReaderItemValue("IRSProgramNumber", DataReader)
        If WC_Data.DataReaderHasColumn("CECreditType", DataReader) = True Then obj.CECreditType = WC_Data.GetDataReaderItemValue("CECreditType", DataReader)
    End Sub

    'for an event, adds all the creditType credits together and returns a double
    Public Function GetCreditCountFromEventID(intEventID As Integer) As Double
        ' Sums the credits across every price of the event. For example, one price granting 1.5
        ' and 2 credits and another granting 1 credit gives 4.5.
        Dim dblResult As Double = 0
        Dim sql As String
        Dim _Data As New WC_Data("")

        ' Without ISNULL, SUM over no matching rows yields NULL, so for an event with no credits
        ' the conversion to a Double is left to ExecuteScalarCommand.
        sql = "Select Sum (EventPriceCreditType.Credits) As Total " + _
                        "From EventPriceCreditType " + _
                        "Inner Join EventPrice on EventPriceCreditType.EventPriceID = EventPrice.EventPriceID " + _
                        "Where EventPrice.EventID = " + intEventID.ToString

        Try
            dblResult = _Data.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return dblResult

    End Function

    'for an attendee, add all the creditType credits together, for the total credit they attended

    Public Function GetAttendedCreditCountFromAttendeeID(intAttendeeID As Integer) As Double
        ' Totals the credits of the price the attendee's sign-up used, reaching it through
        ' EventAttendees to EventSignUps to EventPriceCreditType.
        Dim dblResult As Double = 0
        Dim sql As String
        Dim _Data As New WC_Data("")

        ' ISNULL turns an attendee with no matching credits into 0. A sign-up whose price grants
        ' 1.5 and 2 credits gives 3.5 for each attendee on that sign-up.
        sql = "Select ISNULL(Sum (EventPriceCreditType.Credits), 0) As Total From EventPriceCreditType Inner Join EventSignUps on EventPriceCreditType.EventPriceID = EventSignUps.EventPriceID Inner Join EventAttendees on EventSignUps.EventSignUpID = EventAttendees.EventSignUpID Where EventAttendees.AttendeeID = " + intAttendeeID.ToString

        Try
            dblResult = _Data.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        Return dblResult

    End Function


    ''' <summary>
    ''' Lists every credit line an attendee earned as ProfileID, credit type ID and credits. The
    ''' lines come both from the sign-up's event price and from custom registration field answers
    ''' whose chosen value carries credits.
    ''' </summary>
    Public Function GetEventPriceCreditTypeIDsAndCreditsByAttendeeID(AttendeeID As Integer) As Generic.List(Of WC_NameValueValue)

        Dim _NameValueValueResult As New Generic.List(Of WC_NameValueValue)
        Dim _Data As New WC_Data("")
        Dim sql As String = ""
        ' The XElement is used only as a text holder: the added string becomes its text content,
        ' and .Value reads it back as the SQL.
        Dim cte As New XElement("xml")
        With cte
            ' UNION ALL keeps duplicates, so a credit type earned through both the price and a
            ' field answer appears as separate lines. For example, 2 credits of type 3 from the
            ' price and 1 credit of type 3 from an answer give two lines rather than one line of
            ' 3, so callers must add them if they need a total.
            .Add(vbLf & "WITH cte_Data as ( " & vbLf & _
                          "SELECT " & vbLf & _
                          "EA.AttendeeID as [AttendeeID]," & vbLf & _
                          "EA.ProfileID as [ProfileID]," & vbLf & _
                          "       EPCT.Credits as [Credits]," & vbLf & _
                          "       CE_CT.CECreditTypeID as [CreditTypeID]            " & vbLf & _
                          "FROM EventAttendees EA" & vbLf & _
                          "       INNER JOIN EventSignUps ES ON EA.EventSignUpID = ES.EventSignUpID" & vbLf & _
                          "       INNER JOIN EventList EL ON ES.EventID = EL.EventID" & vbLf & _
                          "       INNER JOIN EventPrice EP ON ES.EventPriceID = EP.EventPriceID" & vbLf & _
                          "       INNER JOIN EventPriceCreditType EPCT ON EP.EventPriceID = EPCT.EventPriceID" & vbLf & _
                          "       INNER JOIN CE_CreditType CE_CT ON EPCT.CECreditTypeID = CE_CT.CECreditTypeID" & vbLf & _
                          "UNION ALL" & vbLf & _
                          "SELECT " & vbLf & _
                          "EA.AttendeeID as [AttendeeID]," & vbLf & _
                          "EA.ProfileID as [ProfileID]," & vbLf & _
                          "       ECRFAVCT.Credits as [Credits]," & vbLf & _
                          "       CE_CT.CECreditTypeID as [CreditTypeID]" & vbLf & _
                          "FROM EventAttendees EA" & vbLf & _
                          "INNER JOIN EventSignUps ES ON EA.EventSignUpID = ES.EventSignUpID" & vbLf & _
                          "INNER JOIN EventList EL ON ES.EventID = EL.EventID" & vbLf & _
                          "INNER JOIN EventCustomRegFieldResponses ECRFR ON EA.AttendeeID = ECRFR.AttendeeID" & vbLf & _
                          "INNER JOIN EventCustomRegFieldAvailValues ECRFAV ON ECRFR.EventCustomRegFieldAvailValuesID = ECRFAV.ID" & vbLf & _
                          "INNER JOIN EventCustomRegFieldAvailValuesCreditType ECRFAVCT ON ECRFAV.ID = ECRFAVCT.EventCustomRegFieldAvailValuesID" & vbLf & _
                          "INNER JOIN CE_CreditType CE_CT ON ECRFAVCT.CECreditTypeID = CE_CT.CECreditTypeID" & vbLf & _
                          ")" & vbLf & _
                          "select ProfileID, " & vbLf & _
                          "        ISNULL(CreditTypeID, 0), " & vbLf & _
                          "        ISNULL(Credits, 0) " & vbLf & _
                          "        from cte_data" & vbLf & _
                          "                                                   ")
            ' The WHERE is appended after "from cte_data", so it filters the combined CTE rows on
            ' the AttendeeID column the CTE exposes.
            Dim whereClause = "WHERE AttendeeID = " & AttendeeID.ToString
            sql = .Value & " " & whereClause
        End With
        Try
            ' Columns are read by position because the ISNULL expressions have no names: 0 is
            ' ProfileID, 1 is the credit type ID and 2 is the credits.
            _Data.OpenDataReader(sql)
            While _Data.DataReader.Read
                Dim _SentryStatus As New WC_NameValueValue
                ' Values are kept as strings; a NULL ProfileID becomes an empty string through
                ' DBNull.ToString, while the other two columns fall back to "0" through ISNULL.
                _SentryStatus.Name = _Data.DataReader.Item(0).ToString
                _SentryStatus.Value1 = _Data.DataReader.Item(1).ToString
                _SentryStatus.Value2 = _Data.DataReader.Item(2).ToString
                _NameValueValueResult.Add(_SentryStatus)
            End While
            _Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try
        Return _NameValueValueResult
    End Function

#End Region

End Class
