' Persists and loads ad campaign agreements in the AdCampaignAgreement table by building SQL text
' and running it through WC_Data. Insert, Update and Delete each handle one object and can join a
' caller's connection and transaction. Save opens one connection and transaction and sends each
' object in a list to one of those three by its collection state. The read methods open a data
' reader, fill objects through MapDataReaderToObject, and then record the loaded values as each
' object's originals before returning them. Each method creates its own WC_Data instance rather
' than sharing one.
Imports WelviNo
Imports System.Data.SqlClient

''' <summary>
''' The class keeps no fields, so nothing carries over between calls and one instance can serve any
''' number of them.
''' </summary>
Public Class WC_AdCampaignAgreementManager

    ''' <summary>
    ''' Builds one INSERT for 21 columns. AgreementID is not among them, and obj receives its ID
    ''' from the value that ExecuteInsertCommand returns.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_AdCampaignAgreement, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' The VALUES list must stay in the same order as the column list. Text, dates and the
            ' Closed flag become SQL literal text through WC_Data helpers, with 254 passed for
            ' Descr and 4000 for Notes. Numeric fields are appended with ToString.
            Dim SQL As String = "Insert Into AdCampaignAgreement(ProfileID, SalesID, AgreementTypeID, Descr, Notes, " & _
                                "Quota, Target, InitialInvestmentRecoup, Split_Client, Split_Seller, AssignedTo, StartDate, EndDate, Closed, WorkingWithProfileID, ContractDate, ProjectID, InvoiceMethod, ClassID, StatusID, " & _
                                "AdQuantityPerUnitType)" & _
                                "VALUES(" & obj.ProfileID.ToString & ", " & obj.SalesID.ToString & ", " & obj.AgreementTypeID.ToString & ", " & _
                                WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & WC_Data.GetStringSQLValue(obj.Notes, 4000) & ", " & obj.Quota.ToString & ", " & obj.Target.ToString & ", " & _
                                obj.InitialInvestmentRecoup.ToString & ", " & obj.Split_Client.ToString & ", " & obj.Split_Seller.ToString & ", " & obj.AssignedTo.ToString & ", " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", " & obj.WorkingWithProfileID.ToString & ", " & WC_Data.GetDateSQLValue(obj.ContractDate) & ", " & obj.ProjectID.ToString & ", " & obj.InvoiceMethod.ToString & ", " & obj.ClassID.ToString & ", " & obj.StatusID.ToString & ", " & obj.AdQuantityPerUnitType.ToString & ")"
            Dim db As WC_Data = New WC_Data("")
            ' The caller's transaction is forwarded only together with a connection. A transaction
            ' passed without a connection is ignored, and Nothing is sent for both.
            If TransactionConnection IsNot Nothing Then
                ' Writing the returned ID back onto obj lets later Update or Delete calls on the
                ' same object address the new row.
                obj.AgreementID = db.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.AgreementID = db.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            db.Dispose()
        Catch ex As Exception
            ' Rethrows to the caller; inside Save this exception reaches the rollback handler.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every listed column of the row with the matching AgreementID, so every property
    ''' must hold its current value, not only the changed ones. If no row matches the ID, the
    ''' statement changes nothing.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_AdCampaignAgreement, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Update AdCampaignAgreement " & _
                                "Set ProfileID = " & obj.ProfileID.ToString & _
                                ", SalesID = " & obj.SalesID.ToString & _
                                ", AgreementTypeID = " & obj.AgreementTypeID.ToString & _
                                ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & _
                                ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes, 4000) & _
                                ", Quota = " & obj.Quota.ToString & _
                                ", Target = " & obj.Target.ToString & _
                                ", InitialInvestmentRecoup = " & obj.InitialInvestmentRecoup.ToString & _
                                ", Split_Client = " & obj.Split_Client.ToString & _
                                ", Split_Seller = " & obj.Split_Seller.ToString & _
                                ", AssignedTo = " & obj.AssignedTo.ToString & _
                                ", StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & _
                                ", EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & _
                                ", Closed = " & WC_Data.GetBooleanSQLValue(obj.Closed) & _
                                ", WorkingWithProfileID = " & obj.WorkingWithProfileID.ToString & _
                                ", ContractDate = " & WC_Data.GetDateSQLValue(obj.ContractDate) & _
                                ", ProjectID = " & obj.ProjectID.ToString & _
                                ", InvoiceMethod = " & obj.InvoiceMethod.ToString & _
                                ", ClassID = " & obj.ClassID.ToString & _
                                ", StatusID = " & obj.StatusID.ToString & _
                                ", AdQuantityPerUnitType = " & obj.AdQuantityPerUnitType.ToString & _
                                " Where AgreementID = " & obj.AgreementID.ToString
            Dim db As WC_Data = New WC_Data("")
            ' Uses the same rule as Insert: the transaction goes along only when a connection is
            ' supplied.
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only obj.AgreementID is read; the object's other properties have no effect on the delete.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_AdCampaignAgreement, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Delete From AdCampaignAgreement Where AgreementID = " & obj.AgreementID.ToString
            Dim db As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                db.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens one connection, starts a ReadUncommitted transaction on it, and passes both to each
    ''' Insert, Update or Delete call. The commit happens only after the whole list has been
    ''' processed. Any exception hands the transaction to WC_SQLTransaction.RollBackTransaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AdCampaignAgreement))
        Dim db As WC_Data = New WC_Data("")
        db.Connection.Open()
        Dim Transaction As SqlTransaction = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_AdCampaignAgreement In objCollection
                ' An object with no ID is treated as new whatever its state. For example, an
                ' object with AgreementID 0 that is marked Modified or Removed is still inserted,
                ' not updated or deleted.
                If obj.AgreementID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Any other state, such as Unchanged, matches no case and sends no SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, Transaction)
                End Select
            Next
            ' States are reset only after the commit succeeds. After a failure, every object keeps
            ' the state it had before Save, apart from the Added state forced above.
            Transaction.Commit()
            For Each obj As WC_AdCampaignAgreement In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' Finally disposes the connection whether the commit or the rollback path ran.
            db.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns agreements for the given IDs in whatever order the database yields, since the query
    ''' has no Order By. IDs with no matching row are simply absent from the result.
    ''' </summary>
    Public Function GetAdCampaignAgreementList(ByVal AgreementIDs As List(Of Integer)) As List(Of WC_AdCampaignAgreement)
        Dim objCollection As New List(Of WC_AdCampaignAgreement)
        Dim db As WC_Data = New WC_Data("")
        Try
            ' An empty ID list returns an empty result without querying, which also avoids sending
            ' an empty IN () clause that SQL Server would reject.
            If AgreementIDs.Count > 0 Then
                Dim SQL As String = "Select * From AdCampaignAgreement Where AgreementID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AgreementIDs, False) & ")"
                db.OpenDataReader(SQL, CommandType.Text, Nothing)
                Do While db.DataReader.Read
                    Dim obj As New WC_AdCampaignAgreement()
                    MapDataReaderToObject(db.DataReader, obj)
                    ' Called only after mapping has finished, so the original values it records
                    ' are those of the loaded row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                Loop
                db.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns one name/value pair per open agreement, not per profile. The inner join yields a row
    ''' for each agreement, so a profile with two open agreements appears twice. Value holds the
    ''' ProfileID, not the AgreementID, and rows are sorted by Profile.ASF.
    ''' </summary>
    Public Function GetAdCampaignList() As List(Of WC_NameValue)
        Dim objCollection As New List(Of WC_NameValue)
        Dim db As WC_Data = New WC_Data("")
        Try
            Dim SQL As String = "Select Profile.Reportname + ' - ' + Profile.City + ', '  + Profile.State, Profile.ProfileID From Profile " & _
                                "Inner Join AdCampaignAgreement On Profile.ProfileID = AdCampaignAgreement.ProfileID " & _
                                "Where AdCampaignAgreement.Closed = 0 Order By Profile.ASF ASC"
            db.OpenDataReader(SQL, CommandType.Text, Nothing)
            Do While db.DataReader.Read
                Dim obj As New WC_NameValue()
                ' Column 0 is the unaliased "Reportname - City, State" text, so both columns are
                ' read by position.
                obj.Name = db.DataReader.GetString(0)
                obj.Value = db.DataReader.GetInt32(1)
                objCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return objCollection
    End Function

    Public Function GetOpenAdCampaignAgreementList() As List(Of WC_AdCampaignAgreement)
        Dim objCollection As New List(Of WC_AdCampaignAgreement)
        Dim db As WC_Data = New WC_Data("")
        Try
            ' Filters on the Closed bit alone. The result is unordered, and each row is mapped and
            ' snapshotted exactly as in GetAdCampaignAgreementList.
            Dim SQL As String = "Select * From AdCampaignAgreement Where Closed = 0"
            db.OpenDataReader(SQL, CommandType.Text, Nothing)
            Do While db.DataReader.Read
                Dim obj As New WC_AdCampaignAgreement()
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns an object even when no row matches; in that case it is the freshly constructed,
    ''' unfilled instance. Callers must inspect its fields rather than test it for Nothing.
    ''' </summary>
    Public Function GetAdCampaignAgreement(ByVal AgreementID As Integer) As WC_AdCampaignAgreement
        Dim obj As New WC_AdCampaignAgreement
        Dim db As WC_Data = New WC_Data("")
        Try

            Dim SQL As String = "Select * From AdCampaignAgreement Where AgreementID = " & AgreementID.ToString
            db.OpenDataReader(SQL, CommandType.Text, Nothing)
            ' The loop is meant to run once per unique AgreementID. If several rows came back,
            ' each would overwrite the same object and the last one would win.
            Do While db.DataReader.Read
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop
            ' The reader is closed here before Finally disposes db.
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return obj
    End Function

    ''' <summary>
    ''' Each column is copied only if the reader has it, so this works for Select * as well as for
    ''' narrower column lists. A property whose column is missing keeps its prior value. Each value
    ''' is converted with CInt, CStr, CDbl, CDate or CBool, depending on the field.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_AdCampaignAgreement)
        ' AgreementID is mapped first so that the row's identity is on the object even if a later
        ' conversion throws.
        If WC_Data.DataReaderHasColumn("AgreementID", DataReader) = True Then obj.AgreementID = CInt(WC_Data.GetDataReaderItemValue("AgreementID", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then obj.SalesID = CInt(WC_Data.GetDataReaderItemValue("SalesID", DataReader))
        If WC_Data.DataReaderHasColumn("AgreementTypeID", DataReader) = True Then obj.AgreementTypeID = CInt(WC_Data.GetDataReaderItemValue("AgreementTypeID", DataReader))
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = CStr(WC_Data.GetDataReaderItemValue("Notes", DataReader))
        If WC_Data.DataReaderHasColumn("Quota", DataReader) = True Then obj.Quota = CDbl(WC_Data.GetDataReaderItemValue("Quota", DataReader))
        If WC_Data.DataReaderHasColumn("Target", DataReader) = True Then obj.Target = CDbl(WC_Data.GetDataReaderItemValue("Target", DataReader))
        If WC_Data.DataReaderHasColumn("InitialInvestmentRecoup", DataReader) = True Then obj.InitialInvestmentRecoup = CDbl(WC_Data.GetDataReaderItemValue("InitialInvestmentRecoup", DataReader))
        If WC_Data.DataReaderHasColumn("Split_Client", DataReader) = True Then obj.Split_Client = CDbl(WC_Data.GetDataReaderItemValue("Split_Client", DataReader))
        If WC_Data.DataReaderHasColumn("Split_Seller", DataReader) = True Then obj.Split_Seller = CDbl(WC_Data.GetDataReaderItemValue("Split_Seller", DataReader))
        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then obj.AssignedTo = CInt(WC_Data.GetDataReaderItemValue("AssignedTo", DataReader))
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then obj.StartDate = CDate(WC_Data.GetDataReaderItemValue("StartDate", DataReader))
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then obj.EndDate = CDate(WC_Data.GetDataReaderItemValue("EndDate", DataReader))
        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then obj.Closed = CBool(WC_Data.GetDataReaderItemValue("Closed", DataReader))
        If WC_Data.DataReaderHasColumn("WorkingWithProfileID", DataReader) = True Then obj.WorkingWithProfileID = CInt(WC_Data.GetDataReaderItemValue("WorkingWithProfileID", DataReader))
        If WC_Data.DataReaderHasColumn("ContractDate", DataReader) = True Then obj.ContractDate = CDate(WC_Data.GetDataReaderItemValue("ContractDate", DataReader))
        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then obj.ProjectID = CInt(WC_Data.GetDataReaderItemValue("ProjectID", DataReader))
        If WC_Data.DataReaderHasColumn("InvoiceMethod", DataReader) = True Then obj.InvoiceMethod = CInt(WC_Data.GetDataReaderItemValue("InvoiceMethod", DataReader))
        If WC_Data.DataReaderHasColumn("ClassID", DataReader) = True Then obj.ClassID = CInt(WC_Data.GetDataReaderItemValue("ClassID", DataReader))
        If WC_Data.DataReaderHasColumn("StatusID", DataReader) = True Then obj.StatusID = CInt(WC_Data.GetDataReaderItemValue("StatusID", DataReader))
        If WC_Data.DataReaderHasColumn("AdQuantityPerUnitType", DataReader) = True Then obj.AdQuantityPerUnitType = CInt(WC_Data.GetDataReaderItemValue("AdQuantityPerUnitType", DataReader))
    End Sub

End Class
