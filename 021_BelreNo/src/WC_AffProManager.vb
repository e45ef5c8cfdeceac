' Converts rows of the AffPro table, which pair an affiliation code with a profile, to and from
' WC_AffPro objects. Insert, Update and Delete each build their SQL text by concatenation and run
' it through a new WC_Data instance, either standalone or on a connection and transaction that the
' caller passes in. Save calls these three inside one transaction, choosing by each object's
' collection state, and resets the states only after the commit. Several list readers first
' collect matching AffProID values with a narrow query and pass them to GetAffProList, which joins
' Affiliation and fills each object through MapDataReaderToObject.
Imports WelviNo

''' <summary>
'''Class Manager for AffPro object. 
''' </summary>
Public Class WC_AffProManager
    Inherits WC_DataManagerBase

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Writes a row only when ProfileID is positive; otherwise it does nothing and obj.AffProID
    ''' keeps its old value. Whatever ExecuteInsertCommand returns is stored in obj.AffProID, so a
    ''' later Update or Delete on the same object targets that row.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_AffPro, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            If obj.ProfileID > 0 Then
                Dim sSQL As String = "Insert Into AffPro(AffCode, ProfileID)" & _
                        "VALUES(" & WC_Data.GetStringSQLValue(obj.AffCode) & ", " & obj.ProfileID.ToString & ")"
                Dim db As New WC_Data
                ' When a connection is supplied, the transaction goes with it so the insert joins
                ' the caller's unit of work, as Save relies on; without one, the statement runs on
                ' its own.
                If TransactionConnection IsNot Nothing Then
                    obj.AffProID = db.ExecuteInsertCommand(sSQL, TransactionConnection, TransactionObject)
                Else
                    obj.AffProID = db.ExecuteInsertCommand(sSQL)
                End If
                db.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites AffCode and ProfileID on the row whose key is obj.AffProID. Unlike Insert there
    ''' is no ProfileID check, so a zero ProfileID is written as is.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_AffPro, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim sSQL As String = "Update AffPro Set AffCode = " & WC_Data.GetStringSQLValue(obj.AffCode) & _
                    ", ProfileID = " & obj.ProfileID.ToString & _
                    " Where AffProID = " & obj.AffProID.ToString
            Dim db As New WC_Data
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(sSQL)
            End If

            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only AffProID identifies the row; the object's other fields play no part in the delete.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_AffPro, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim sSQL As String = "Delete From AffPro " & _
                            "Where AffProID = " & obj.AffProID.ToString

            Dim db As New WC_Data
            If TransactionConnection IsNot Nothing Then
                db.ExecuteDeleteCommand(sSQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(sSQL)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row per ID through separate non-transactional Insert calls, so a failure part
    ''' way leaves the earlier rows in place. A blank or whitespace code skips the whole list, and
    ''' Insert drops IDs that are not positive: for IDs {5, 0, 7} with code "X", two rows are added.
    ''' </summary>
    Public Sub AddProfileIDsToAffCode(ByVal ProfileIDs As List(Of Integer), ByVal AffCode As String)
        If AffCode.Trim <> "" Then
            For Each ProfileID As Integer In ProfileIDs
                Dim AffProItem As New WC_AffPro
                AffProItem.ProfileID = ProfileID
                AffProItem.AffCode = AffCode
                Insert(AffProItem, Nothing, Nothing)
            Next
        End If
    End Sub

#Region "Collection Methods"
    ''' <summary>
    ''' Applies every pending change in the list on one connection and one transaction opened with
    ''' ReadUncommitted isolation, so either all of them are committed or none are.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AffPro))
        Dim db As New WC_Data("")
        db.Connection.Open()
        Dim objTransaction As SqlClient.SqlTransaction = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_AffPro In objCollection
                ' An object with no key is always treated as new, whatever state it carried, so
                ' even an unsaved object marked Removed gets inserted rather than deleted.
                If obj.AffProID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, objTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, objTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, objTransaction)
                    ' Unchanged objects, and any other state, fall through here and send no SQL.
                    Case Else
                End Select
            Next
            objTransaction.Commit()
            ' States are cleared only after the commit succeeds; if anything throws first, every
            ' object keeps its pending state.
            For Each obj As WC_AffPro In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The rollback helper receives both the transaction and the exception that interrupted
            ' the loop.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            db.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty list without touching the database when no IDs are given. The inner join on
    ''' AffCode drops AffPro rows whose code has no Affiliation row, so the result can hold fewer
    ''' items than the IDs passed in.
    ''' </summary>
    Public Function GetAffProList(ByVal AffProIDs As List(Of Integer)) As List(Of WC_AffPro)
        Dim returnList As New List(Of WC_AffPro)
        Dim db As New WC_Data
        Try
            If AffProIDs.Count > 0 Then
                Dim sSQL As String = "Select AffPro.AffProID, AffPro.ProfileID, AffPro.AffCode, Affiliation.AffID, Affiliation.Descr, " & _
                        "Affiliation.PublicDisplay, Affiliation.Icon, Affiliation.AffCodeTypeID, Affiliation.IconText, Affiliation.IconURL, Affiliation.ListIsAvailableOnWebsite, Affiliation.IsAffinity, Affiliation.IsEntity " & _
                        "From Affiliation  Inner Join Affpro On Affiliation.AffCode = AffPro.AffCode" & _
                        " Where AffProID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AffProIDs, False) & ")"
                db.OpenDataReader(sSQL, CommandType.Text)
                Do While db.DataReader.Read
                    Dim objAffPro As New WC_AffPro
                    MapDataReaderToObject(db.DataReader, objAffPro)
                    ' Records the freshly read values as the object's original values, so the
                    ' object starts out matching the database.
                    objAffPro.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    returnList.Add(objAffPro)
                Loop
                db.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return returnList
    End Function

    ''' <summary>
    ''' Works in two steps: the first query collects only the keys for the given profiles, then
    ''' GetAffProList loads the joined rows. When no profile matches, GetAffProList receives an
    ''' empty list and returns an empty result.
    ''' </summary>
    Public Function GetAffProListForProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_AffPro)
        Dim returnList As New List(Of WC_AffPro)
        Dim db As New WC_Data
        Try
            Dim AffProIDs As New List(Of Integer)
            Dim sSQL As String = "Select AffProID From Affpro Where AffPro.ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
            db.OpenDataReader(sSQL, CommandType.Text)
            Do While db.DataReader.Read
                AffProIDs.Add(db.DataReader.GetInt32(0))
            Loop
            db.CloseDataReader()
            returnList = GetAffProList(AffProIDs)
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return returnList
    End Function
    ''' <summary>
    ''' Used to retrieve what the profile has assigned iwthout having to check the asset group for affiliations
    ''' </summary>
    Public Function GetAffProListForProfileIDs_AffCodeForWebsiteOnly(ByVal ProfileIDs As List(Of Integer), Optional WebOnly As Boolean = False) As List(Of WC_AffPro)
        ' Unlike the other profile readers, this one runs the Affiliation join directly in a
        ' single query instead of collecting keys first.
        Dim returnList As New List(Of WC_AffPro)
        Dim db As New WC_Data
        Dim and_cond As String = ""
        ' With WebOnly set, only affiliations whose ListIsAvailableOnWebsite flag is 1 are
        ' returned; otherwise every joined row for the profiles comes back.
        If WebOnly Then
            and_cond = " AND Affiliation.ListIsAvailableOnWebsite = 1"
        End If
        Try
            ' An empty profile list returns an empty result without running a query.
            If ProfileIDs.Count > 0 AndAlso ProfileIDs.Count > 0 Then
                Dim sSQL As String = "Select AffPro.AffProID, AffPro.ProfileID, AffPro.AffCode, Affiliation.AffID, Affiliation.Descr, " & _
                        "Affiliation.PublicDisplay, Affiliation.Icon, Affiliation.AffCodeTypeID, Affiliation.IconText, Affiliation.IconURL, Affiliation.ListIsAvailableOnWebsite, Affiliation.IsAffinity, Affiliation.IsEntity " & _
                        "From Affiliation Inner Join Affpro On Affiliation.AffCode = AffPro.AffCode" & _
                        " Where AffPro.ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")" & and_cond
                db.OpenDataReader(sSQL, CommandType.Text)
                Do While db.DataReader.Read
                    Dim objAffPro As New WC_AffPro
                    MapDataReaderToObject(db.DataReader, objAffPro)
                    objAffPro.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    returnList.Add(objAffPro)
                Loop
                db.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return returnList
    End Function
    ''' <summary>
    ''' A row must match both lists: its AffCode has to appear in AffCodes and its ProfileID in
    ''' ProfileIDs. The codes are converted with the True flag and the IDs with False before the
    ''' matching keys are handed to GetAffProList.
    ''' </summary>
    Public Function GetAffProListForProfileIDs(ByVal ProfileIDs As List(Of Integer), ByVal AffCodes As List(Of String)) As List(Of WC_AffPro)
        Dim returnList As New List(Of WC_AffPro)
        Dim db As New WC_Data
        Try
            Dim AffProIDs As New List(Of Integer)
            Dim sSQL As String = "Select AffProID From Affpro Where AffPro.AffCode in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AffCodes, True) & ") AND AffPro.ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
            db.OpenDataReader(sSQL, CommandType.Text)
            Do While db.DataReader.Read
                AffProIDs.Add(db.DataReader.GetInt32(0))
            Loop
            db.CloseDataReader()
            returnList = GetAffProList(AffProIDs)
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return returnList
    End Function

    ''' <summary>
    ''' Keeps only the profile's rows whose AffCode is not among the codes that appear in both
    ''' Affiliation and Committee, then loads those rows through GetAffProList.
    ''' </summary>
    Public Function GetNonCommitteeAffProListForProfileID(ByVal ProfileID As Integer) As List(Of WC_AffPro)
        Dim returnList As New List(Of WC_AffPro)
        Dim db As New WC_Data
        Try
            Dim AffProIDs As New List(Of Integer)
            Dim sSQL As String = "SELECT Affpro.AffProID " & _
                "FROM Affpro " & _
                "WHERE AffPro.ProfileID = " & ProfileID.ToString & _
                " AND AffPro.AffCode NOT IN (SELECT Affiliation.AffCode FROM Affiliation INNER JOIN Committee ON Affiliation.AffCode = Committee.AffCode)"
            db.OpenDataReader(sSQL, CommandType.Text)
            Do While db.DataReader.Read
                AffProIDs.Add(db.DataReader.GetInt32(0))
            Loop
            db.CloseDataReader()
            returnList = GetAffProList(AffProIDs)
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return returnList
    End Function

#Region "Common functions"
    ''' <summary>
    ''' Looks for the profile's row with the literal code 'Member'. It returns Nothing when there is
    ''' none; if there are several, each read replaces the object, so the last row read wins.
    ''' </summary>
    Public Shared Function GetMemberAffProForProfileID(ByVal ProfileID As Integer) As WC_AffPro
        Dim db As New WC_Data
        Dim objAffPro As WC_AffPro = Nothing
        Try
            ' SELECT * reads AffPro columns only, so the Affiliation fields such as Descr and Icon
            ' stay at their defaults. Unlike the list readers, the loaded values are not recorded
            ' as original values.
            Dim strSQL As String = _
                "SELECT * " & _
                "FROM AffPro " & _
                "WHERE AffCode = 'Member' AND ProfileID = " & ProfileID.ToString
            db.OpenDataReader(strSQL, CommandType.Text)
            Do While db.DataReader.Read
                objAffPro = New WC_AffPro
                MapDataReaderToObject(db.DataReader, objAffPro)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return objAffPro
    End Function
#End Region

#End Region

    ''' <summary>
    ''' Each property is set only when the reader has that column, so the same mapper serves both
    ''' the joined queries and the AffPro-only SELECT * above; properties for missing columns keep
    ''' whatever values the object already had.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AffPro)
        If WC_Data.DataReaderHasColumn("AffProID", DataReader) = True Then obj.AffProID = CType(WC_Data.GetDataReaderItemValue("AffProID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("AffCode", DataReader) = True Then obj.AffCode = CType(WC_Data.GetDataReaderItemValue("AffCode", DataReader), String)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("AffID", DataReader) = True Then obj.AffID = CType(WC_Data.GetDataReaderItemValue("AffID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        If WC_Data.DataReaderHasColumn("PublicDisplay", DataReader) = True Then obj.PublicDisplay = CType(WC_Data.GetDataReaderItemValue("PublicDisplay", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Icon", DataReader) = True Then obj.Icon = CType(WC_Data.GetDataReaderItemValue("Icon", DataReader), String)
        If WC_Data.DataReaderHasColumn("AffCodeTypeID", DataReader) = True Then obj.AffCodeTypeID = CType(WC_Data.GetDataReaderItemValue("AffCodeTypeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("IconText", DataReader) = True Then obj.IconText = CType(WC_Data.GetDataReaderItemValue("IconText", DataReader), String)
        If WC_Data.DataReaderHasColumn("IconURL", DataReader) = True Then obj.IconURL = CType(WC_Data.GetDataReaderItemValue("IconURL", DataReader), String)
        If WC_Data.DataReaderHasColumn("ListIsAvailableOnWebsite", DataReader) = True Then obj.ListIsAvailableOnWebsite = CType(WC_Data.GetDataReaderItemValue("ListIsAvailableOnWebsite", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("IsAffinity", DataReader) = True Then obj.IsAffinity = CType(WC_Data.GetDataReaderItemValue("IsAffinity", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("IsEntity", DataReader) = True Then obj.IsEntity = CType(WC_Data.GetDataReaderItemValue("IsEntity", DataReader), Boolean)
    End Sub

End Class
