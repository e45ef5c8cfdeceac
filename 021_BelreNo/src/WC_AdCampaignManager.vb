' Provides database access for ad campaign records: inserting, updating and deleting single rows,
' saving a changed list in one transaction, loading rows by ID, and answering lookups about open
' campaigns. Each SQL statement is built as a literal string with the object's values concatenated
' in, and each method creates its own WC_Data for the call and disposes it afterward. Insert,
' Update and Delete can run either on their own or on a caller's connection and transaction, which
' is how Save groups them. "Regular" and "Non-Campaign" campaigns are told apart only by whether
' Descr contains the text Non-Campaign, and several queries plus CreateNonAdCampaignForAgreements
' depend on that text.
Imports System.Data
Imports System.Data.SqlClient
Imports WelviNo.WC_DataStructureBase
Imports System.Xml.Linq

Public Class WC_AdCampaignManager

    ''' <summary>
    ''' Writes one new AdCampaign row from every property except AdCampaignID, then stores the ID
    ''' returned by ExecuteInsertCommand back on the object. When TransactionConnection is supplied,
    ''' the insert runs on that connection and transaction; otherwise both are passed as Nothing.
    ''' </summary>
    Public Sub Insert(ByVal obj As TeltaTia.WC_AdCampaign, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Insert Into AdCampaign(AgreementID, ProfileID, SalesID, AdCampaignTypeID, Descr, Notes, Quota, Target, InitialInvestmentRecoup, Split_Client, Split_Seller, AssignedTo, StartDate, EndDate, Closed, WorkingWithProfileID, Status, AdAgreementYearID, PhaseID)" & _
                "VALUES(" & obj.AgreementID.ToString() & ", " & obj.ProfileID.ToString() & ", " & obj.SalesID.ToString() & ", " & obj.AdCampaignTypeID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & WC_Data.GetStringSQLValue(obj.Notes, 4000) & ", " & obj.Quota.ToString() & ", " & obj.Target.ToString() & ", " & obj.InitialInvestmentRecoup.ToString() & ", " & obj.Split_Client.ToString() & ", " & obj.Split_Seller.ToString() & ", " & obj.AssignedTo.ToString() & ", " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", " & obj.WorkingWithProfileID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Status, 50) & ", " & obj.AdAgreementYearID.ToString() & ", " & obj.PhaseID.ToString() & ")"

            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                ' Storing the new ID matters because Save treats an AdCampaignID of 0 as "not yet
                ' inserted", so a nonzero ID keeps a later Save from inserting the same object
                ' again.
                obj.AdCampaignID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.AdCampaignID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose AdCampaignID matches the object, so any property
    ''' left unset on the object is written as well. If no row has that ID, the UPDATE matches zero
    ''' rows.
    ''' </summary>
    Public Sub Update(ByVal obj As TeltaTia.WC_AdCampaign, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Update AdCampaign Set AgreementID = " & obj.AgreementID.ToString() & ", ProfileID = " & obj.ProfileID.ToString() & ", SalesID = " & obj.SalesID.ToString() & ", AdCampaignTypeID = " & obj.AdCampaignTypeID.ToString() & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes, 4000) & ", Quota = " & obj.Quota.ToString() & ", Target = " & obj.Target.ToString() & ", InitialInvestmentRecoup = " & obj.InitialInvestmentRecoup.ToString() & ", Split_Client = " & obj.Split_Client.ToString() & ", Split_Seller = " & obj.Split_Seller.ToString() & ", AssignedTo = " & obj.AssignedTo.ToString() & ", StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & ", EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & ", Closed = " & WC_Data.GetBooleanSQLValue(obj.Closed) & ", WorkingWithProfileID = " & obj.WorkingWithProfileID.ToString() & ", Status = " & WC_Data.GetStringSQLValue(obj.Status, 50) & ", AdAgreementYearID = " & obj.AdAgreementYearID.ToString() & ", PhaseID = " & obj.PhaseID.ToString() & " Where AdCampaignID = " & obj.AdCampaignID.ToString()

            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As TeltaTia.WC_AdCampaign, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Only AdCampaignID is used; the object's other properties are ignored.
            Dim strSQL As String = "Delete From AdCampaign Where AdCampaignID = " & obj.AdCampaignID.ToString

            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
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
    ''' Applies a whole list of campaign objects inside one transaction on a single connection, so
    ''' the statements are committed together or rolled back together. Objects in the Unchanged
    ''' state match no Case and are skipped.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of TeltaTia.WC_AdCampaign))

        Dim objData As New WC_Data("")

        'Open Connection
        objData.Connection.Open()
        'Create Transaction
        Dim trnAdCampaign As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            'Insert/Update/Delete
            For Each obj As TeltaTia.WC_AdCampaign In objCollection
                ' An ID of 0 overrides the stored state. For example, an object with ID 0 that is
                ' marked Removed or Modified is inserted, not deleted or updated.
                If obj.AdCampaignID = 0 Then
                    obj.ObjectCollectionState = WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState
                    Case WC_ObjectCollectionState.Added
                        Me.Insert(obj, objData.Connection, trnAdCampaign)
                    Case WC_ObjectCollectionState.Modified
                        Me.Update(obj, objData.Connection, trnAdCampaign)
                    Case WC_ObjectCollectionState.Removed
                        Me.Delete(obj, objData.Connection, trnAdCampaign)
                End Select
            Next

            'Commit Transaction
            trnAdCampaign.Commit()
            'Mark all as unchaged
            For Each obj As TeltaTia.WC_AdCampaign In objCollection
                ' This resets every object to Unchanged, including ones just deleted, so a second
                ' Save of the same list issues no statements for them.
                obj.ObjectCollectionState = WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            'If an error occurs, rollback the transaction
            WC_SQLTransaction.RollBackTransaction(trnAdCampaign, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the campaigns whose IDs are in the list, in one query that uses an IN clause. An empty
    ''' list skips the query and returns an empty list rather than building an empty IN ().
    ''' </summary>
    Public Function GetAdCampaignList(ByVal AdCampaignIDs As List(Of Integer)) As List(Of TeltaTia.WC_AdCampaign)
        Dim objCollection As New List(Of TeltaTia.WC_AdCampaign)

        Dim objData As New WC_Data("")
        Try
            If AdCampaignIDs.Count > 0 Then
                Dim strSQL As String = "Select * From AdCampaign Where AdCampaignID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AdCampaignIDs, False) & ")"

                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While objData.DataReader.Read
                    Dim obj As New TeltaTia.WC_AdCampaign
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' This runs after mapping, so the values recorded as the object's originals
                    ' match the row just read.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' Copies reader columns onto the object by name. A property is set only if its column is in
    ''' the reader, so a query that selects fewer columns leaves the other properties at their
    ''' current values. Values go through GetDataReaderItemValue, not straight indexing of the
    ''' reader.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As TeltaTia.WC_AdCampaign)
        If WC_Data.DataReaderHasColumn("AdCampaignID", DataReader) = True Then obj.AdCampaignID = WC_Data.GetDataReaderItemValue("AdCampaignID", DataReader)
        If WC_Data.DataReaderHasColumn("AgreementID", DataReader) = True Then obj.AgreementID = WC_Data.GetDataReaderItemValue("AgreementID", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then obj.SalesID = WC_Data.GetDataReaderItemValue("SalesID", DataReader)
        If WC_Data.DataReaderHasColumn("AdCampaignTypeID", DataReader) = True Then obj.AdCampaignTypeID = WC_Data.GetDataReaderItemValue("AdCampaignTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        If WC_Data.DataReaderHasColumn("Quota", DataReader) = True Then obj.Quota = WC_Data.GetDataReaderItemValue("Quota", DataReader)
        If WC_Data.DataReaderHasColumn("Target", DataReader) = True Then obj.Target = WC_Data.GetDataReaderItemValue("Target", DataReader)
        If WC_Data.DataReaderHasColumn("InitialInvestmentRecoup", DataReader) = True Then obj.InitialInvestmentRecoup = WC_Data.GetDataReaderItemValue("InitialInvestmentRecoup", DataReader)
        If WC_Data.DataReaderHasColumn("Split_Client", DataReader) = True Then obj.Split_Client = WC_Data.GetDataReaderItemValue("Split_Client", DataReader)
        If WC_Data.DataReaderHasColumn("Split_Seller", DataReader) = True Then obj.Split_Seller = WC_Data.GetDataReaderItemValue("Split_Seller", DataReader)
        If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then obj.AssignedTo = WC_Data.GetDataReaderItemValue("AssignedTo", DataReader)
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then obj.StartDate = WC_Data.GetDataReaderItemValue("StartDate", DataReader)
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then obj.EndDate = WC_Data.GetDataReaderItemValue("EndDate", DataReader)
        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then obj.Closed = WC_Data.GetDataReaderItemValue("Closed", DataReader)
        If WC_Data.DataReaderHasColumn("WorkingWithProfileID", DataReader) = True Then obj.WorkingWithProfileID = WC_Data.GetDataReaderItemValue("WorkingWithProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("Status", DataReader) = True Then obj.Status = WC_Data.GetDataReaderItemValue("Status", DataReader)
        If WC_Data.DataReaderHasColumn("AdAgreementYearID", DataReader) = True Then obj.AdAgreementYearID = WC_Data.GetDataReaderItemValue("AdAgreementYearID", DataReader)
        If WC_Data.DataReaderHasColumn("PhaseID", DataReader) = True Then obj.PhaseID = WC_Data.GetDataReaderItemValue("PhaseID", DataReader)
    End Sub

    ''' <summary>
    ''' Given any campaign ID, finds that campaign's agreement and returns the ID of an open
    ''' campaign on the same agreement whose Descr lacks Non-Campaign. That result can be the given
    ''' ID itself. With no ORDER BY, Top 1 leaves the choice among several matches to the database.
    ''' </summary>
    Public Function GetOpenAdCampaignIDByAnyAdCampaignID(ByVal AdCampaignID As Integer) As Integer
        Dim MyAdCampaignID As Integer = 0
        Dim objData As New WC_Data("")
        Dim strSQL As String = "Select Top 1 AdCampaignID From AdCampaign Where Closed = 0 And Descr Not Like '%Non-Campaign%' And AgreementID in (Select AgreementID From AdCampaign Where AdCampaignID = " & AdCampaignID.ToString() & ")"
        Try
            MyAdCampaignID = objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return MyAdCampaignID
    End Function

    ''' <summary>
    ''' Mirror of GetOpenAdCampaignIDByAnyAdCampaignID that returns an open Non-Campaign campaign on
    ''' the same agreement instead.
    ''' </summary>
    Public Function GetOpenNonAdCampaignIDByAnyAdCampaignID(ByVal AdCampaignID As Integer) As Integer
        Dim MyAdCampaignID As Integer = 0
        Dim objData As New WC_Data("")
        Dim strSQL As String = "Select Top 1 AdCampaignID From AdCampaign Where Closed = 0 And Descr Like '%Non-Campaign%' And AgreementID in (Select AgreementID From AdCampaign Where AdCampaignID = " & AdCampaignID.ToString() & ")"
        Try
            MyAdCampaignID = objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return MyAdCampaignID
    End Function

    ''' <summary>
    ''' Returns True when the agreement has at least one open campaign whose Descr contains
    ''' Non-Campaign. Closed ones are not counted, so an agreement whose only Non-Campaign row is
    ''' closed returns False.
    ''' </summary>
    Private Function AdAgreementHasANonCampaignCampaign(ByVal AgreementID As Integer) As Boolean
        Dim ReturnValue As Boolean = False
        Dim objData As New WC_Data("")
        Dim strSQL As String = "Select Count(*) From AdCampaign Where Descr Like '%Non-Campaign%' And Closed = 0 And AgreementID = " & AgreementID.ToString()
        Dim intCount As Integer = 0
        Try
            intCount = objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        If intCount > 0 Then
            ReturnValue = True
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Builds the order form's name/ID list from open campaigns on open agreements. The first half
    ''' of the union takes every regular campaign. The second half adds an agreement's Non-Campaign
    ''' campaign only when that agreement has no open regular campaign. For example, an agreement
    ''' with an open "Spring" campaign and a Non-Campaign lists only Spring, while an agreement with
    ''' just a Non-Campaign lists that one. The name is the profile's Reportname, a space and Descr,
    ''' trimmed; ISNULL plus the outer join give just Descr when there is no profile.
    ''' </summary>
    Public Function GetAdCampaignListForOrderForm() As List(Of WelviNo.WC_NameValue)
        'This function will return an active ad campaign list for the order form
        Dim objData As New WC_Data("")
        Dim objCollection As New List(Of WelviNo.WC_NameValue)
        Dim strSQL As String = ""
        ' The XElement only holds the multi-line SQL text: Add stores the string as a text node,
        ' and Value below returns it with its line breaks kept.
        Dim xTmp As New XElement("xml")

        'Select
        xTmp.Add("
                                                   with tmpData1 as
(
Select 
CampaignName = ltrim(rtrim(ISNULL(Profile.Reportname, '') + ' ' + AdCampaign.Descr))
, AdCampaignID = AdCampaign.AdCampaignID
, AdAgreementID = AdCampaign.AgreementID
from AdCampaign 
Left Outer Join profile On AdCampaign.ProfileID = Profile.ProfileID 
Inner Join AdCampaignAgreement on AdCampaign.AgreementID = AdCampaignAgreement.AgreementID
Where AdCampaign.Closed = 0 
And AdCampaignAgreement.Closed = 0
And AdCampaign.Descr not like '%Non-Campaign%'

union

Select 
CampaignName = ltrim(rtrim(ISNULL(Profile.Reportname, '') + ' ' + AdCampaign.Descr))
, AdCampaignID = AdCampaign.AdCampaignID
, AdAgreementID = AdCampaign.AgreementID
from AdCampaign 
Left Outer Join profile On AdCampaign.ProfileID = Profile.ProfileID 
Inner Join AdCampaignAgreement on AdCampaign.AgreementID = AdCampaignAgreement.AgreementID
Where AdCampaign.Closed = 0 
And AdCampaignAgreement.Closed = 0
And AdCampaign.Descr like '%Non-Campaign%'
And AdCampaign.AgreementID not IN (select AgreementID from AdCampaign Where AdCampaign.Closed = 0 And AdCampaign.Descr not like '%Non-Campaign%')
)

select * from tmpData1
order by CampaignName asc
                                               ")

        strSQL = xTmp.Value
        objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
        While objData.DataReader.Read
            Dim objNameValue As New WelviNo.WC_NameValue
            ' Columns are read by position, so ordinal 0 must stay CampaignName and ordinal 1 must
            ' stay AdCampaignID in the CTE's select list. Reordering those columns would break
            ' these reads.
            objNameValue.Name = objData.DataReader.GetString(0)
            objNameValue.Value = objData.DataReader.GetInt32(1)
            objCollection.Add(objNameValue)
        End While
        objData.CloseDataReader()

        Return objCollection
    End Function

    ''' <summary>
    ''' Gives each listed agreement an open Non-Campaign campaign covering the current calendar
    ''' year, unless it already has one. Each Insert runs outside any transaction and commits at
    ''' once. A failure part way through therefore keeps the rows already created, and an agreement
    ''' ID listed twice gets only one row, because the second check sees the first insert.
    ''' </summary>
    Public Sub CreateNonAdCampaignForAgreements(ByVal lstAgreementIDs As List(Of Integer))
        Try
            If lstAgreementIDs.Count > 0 Then
                Dim strYear As String

                Dim datNow As Date = Date.Now()
                Dim intYear As Integer = datNow.Year
                strYear = intYear.ToString()
                For Each AgreementID As Integer In lstAgreementIDs
                    If AdAgreementHasANonCampaignCampaign(AgreementID) = False Then
                        Dim objAdAgreement As New TeltaTia.WC_AdCampaignAgreement
                        Dim adamAdAgreement As New WC_AdCampaignAgreementManager
                        ' Only ProfileID and Descr are taken from the agreement loaded here.
                        objAdAgreement = adamAdAgreement.GetAdCampaignAgreement(AgreementID)

                        Dim objAdCampaign As New TeltaTia.WC_AdCampaign
                        objAdCampaign.AgreementID = AgreementID
                        objAdCampaign.ProfileID = objAdAgreement.ProfileID
                        objAdCampaign.AdCampaignTypeID = 5 'Non-Campaign
                        ' The text Non-Campaign in this Descr is what the LIKE '%Non-Campaign%'
                        ' filters in this class match on. For an agreement described as "Main" in
                        ' year Y, the result is "Main Y Non-Campaign - DO NOT DELETE OR CLOSE".
                        objAdCampaign.Descr = objAdAgreement.Descr & " " & strYear & " Non-Campaign - DO NOT DELETE OR CLOSE"
                        objAdCampaign.Notes = ""
                        objAdCampaign.Quota = 0.0
                        objAdCampaign.Target = 0.0
                        objAdCampaign.InitialInvestmentRecoup = 0.0
                        objAdCampaign.Split_Client = 0.0
                        objAdCampaign.Split_Seller = 0.0
                        objAdCampaign.AssignedTo = 0
                        ' The start and end dates come from the year read once at the top of the
                        ' method, so every campaign created in one call spans January 1 to
                        ' December 31 of the same year.
                        objAdCampaign.StartDate = New Date(intYear, 1, 1)
                        objAdCampaign.EndDate = New Date(intYear, 12, 31)
                        objAdCampaign.Closed = False
                        objAdCampaign.WorkingWithProfileID = 0
                        objAdCampaign.Status = "Scheduled"
                        objAdCampaign.AdAgreementYearID = 0
                        objAdCampaign.PhaseID = 0
                        ' Passing Nothing for both arguments makes Insert run on its own
                        ' connection, as described above.
                        Insert(objAdCampaign, Nothing, Nothing)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
