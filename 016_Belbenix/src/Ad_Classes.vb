''' <summary>
''' Three classes each hold one row of the AdAgreementYear, AdCampaign or AdCampaignAgreement table
''' in private fields, build their own SQL text from those fields and pass it to a new IG_Data
''' instance. Text and date properties store their value already wrapped as a quoted SQL literal.
''' Numeric fields are rendered with ToString under the en-US culture that each constructor sets, so
''' all fields can be pasted straight into Insert, Update and Delete statements.
''' InsertAdAgreementYear and InsertAdCampaignAgreement keep the value returned by
''' ExecuteInsertCommand as the object's key, and Update and Delete filter on that key. The campaign
''' and agreement deletes throw instead of deleting while dependent rows still exist.
''' </summary>
Public Class IG_AdAgreementYear
    ''' <summary>
    ''' Key of the row. It stays 0 until InsertAdAgreementYear stores the value returned for the
    ''' insert, and it is the only column that UpdateAdAgreementYear and DeleteAdAgreementYear
    ''' filter on.
    ''' </summary>
    Private mint_AdAgreementYearID As Integer = 0
    Private mint_AgreementID As Integer = 0 
    Private mint_Year As Integer = 0 
    Private mdbl_Quota As Double = 0 
    Private mdbl_Target As Double = 0 
    Private mdbl_Recoup As Double = 0 
    Private mdbl_Split_Client As Double = 0 
    Private mdbl_Split_Seller As Double = 0 
    Private mdbl_Breakeven As Double = 0 
    ''' <summary>
    ''' Dates start as a ready-quoted literal, so an object whose dates are never set still produces
    ''' a complete VALUES list and Set clause.
    ''' </summary>
    Private mstr_StartDate As String = "'1/1/1900'"
    Private mstr_EndDate As String = "'1/1/1900'"
 
    Public Property [AdAgreementYearID]() As Integer
        Get
            Return mint_AdAgreementYearID
        End Get
        Set(ByVal value As Integer)
            mint_AdAgreementYearID = value
        End Set
    End Property
 
    Public Property [AgreementID]() As Integer
        Get
            Return mint_AgreementID
        End Get
        Set(ByVal value As Integer)
            mint_AgreementID = value
        End Set
    End Property
 
    Public Property [Year]() As Integer
        Get
            Return mint_Year
        End Get
        Set(ByVal value As Integer)
            mint_Year = value
        End Set
    End Property
 
    Public Property [Quota]() As Double
        Get
            Return mdbl_Quota
        End Get
        Set(ByVal value As Double)
            mdbl_Quota = value
        End Set
    End Property
 
    Public Property [Target]() As Double
        Get
            Return mdbl_Target
        End Get
        Set(ByVal value As Double)
            mdbl_Target = value
        End Set
    End Property
 
    Public Property [Recoup]() As Double
        Get
            Return mdbl_Recoup
        End Get
        Set(ByVal value As Double)
            mdbl_Recoup = value
        End Set
    End Property
 
    Public Property [Split_Client]() As Double
        Get
            Return mdbl_Split_Client
        End Get
        Set(ByVal value As Double)
            mdbl_Split_Client = value
        End Set
    End Property
 
    Public Property [Split_Seller]() As Double
        Get
            Return mdbl_Split_Seller
        End Get
        Set(ByVal value As Double)
            mdbl_Split_Seller = value
        End Set
    End Property
 
    Public Property [Breakeven]() As Double
        Get
            Return mdbl_Breakeven
        End Get
        Set(ByVal value As Double)
            mdbl_Breakeven = value
        End Set
    End Property
 
    Public Property [StartDate]() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal value As String)
            ' Wraps the text in single quotes and doubles each embedded quote, so a'b becomes
            ' 'a''b'. The getter returns this quoted form, so putting a value read from StartDate
            ' back into the setter quotes it a second time.
            mstr_StartDate = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property
 
    Public Property [EndDate]() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal value As String)
            ' Same quoting rule as StartDate. A Nothing value would fail at Replace before any SQL
            ' is built.
            mstr_EndDate = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property
 
    Public Sub New()
        ' Sets the culture of the whole calling thread, not just this object, so Double.ToString
        ' writes a period as the decimal mark. Under a culture using a comma, 1234.5 would render
        ' as 1234,5 and split into two SQL values. This depends on the culture still being en-US
        ' when an Insert or Update later runs on the same thread.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Builds one Insert from the current field values and keeps the returned value as this
    ''' object's key, which later Update and Delete calls need.
    ''' </summary>
    Public Sub InsertAdAgreementYear()
        Try
            ' Each method opens its own IG_Data, so no connection or transaction is shared between
            ' calls on this object.
            Dim ObjectData As New IG_Data("")
            ' AdAgreementYearID is left out of the column list. Its value comes back from
            ' ExecuteInsertCommand instead of being written from the field.
            Dim strSQL As String = "Insert Into AdAgreementYear(AgreementID, Year, Quota, Target, Recoup, Split_Client, Split_Seller, Breakeven, StartDate, EndDate)" & _
            "VALUES(" & mint_AgreementID.ToString & ", " & mint_Year.ToString & ", " & mdbl_Quota.ToString & ", " & mdbl_Target.ToString & ", " & mdbl_Recoup.ToString & ", " & mdbl_Split_Client.ToString & ", " & mdbl_Split_Seller.ToString & ", " & mdbl_Breakeven.ToString & ", " & mstr_StartDate & ", " & mstr_EndDate & ")"
            ' Overwrites any key set before the call, so calling Insert twice on one object leaves
            ' it pointing at the second row.
            mint_AdAgreementYearID = ObjectData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            ' Re-raises any failure from building or running the command, so the caller sees it
            ' and no key is assigned.
            Throw ex
        End Try
    End Sub
 
    ''' <summary>
    ''' Rewrites every column, AgreementID included, from the fields. An object must be fully loaded
    ''' before the call, or unset fields overwrite stored values with 0 or the default dates.
    ''' </summary>
    Public Sub UpdateAdAgreementYear()
        Try
            Dim ObjectData As New IG_Data("")
            ' The Where clause uses only the key. With the default key of 0, only a row whose
            ' AdAgreementYearID is 0 would be touched.
            Dim strSQL As String = "Update AdAgreementYear Set AgreementID = " & mint_AgreementID.ToString & " , Year = " & mint_Year.ToString & " , Quota = " & mdbl_Quota.ToString & " , Target = " & mdbl_Target.ToString & " , Recoup = " & mdbl_Recoup.ToString & " , Split_Client = " & mdbl_Split_Client.ToString & " , Split_Seller = " & mdbl_Split_Seller.ToString & ", Breakeven = " & mdbl_Breakeven.ToString & ", StartDate = " & mstr_StartDate & ", EndDate = " & mstr_EndDate & " Where AdAgreementYearID = " & mint_AdAgreementYearID.ToString
            ObjectData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by key alone, with no check for rows that reference this year.
    ''' </summary>
    Public Sub DeleteAdAgreementYear()
        Try
            Dim ObjectData As New IG_Data("")
            Dim strSQL As String = "Delete From AdAgreementYear Where AdAgreementYearID = " & mint_AdAgreementYearID.ToString
            ObjectData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
End Class
''' <summary>
''' Holds one AdCampaign row and links it to an agreement, an agreement year and a phase through
''' plain integer IDs.
''' </summary>
Public Class IG_AdCampaign
    Private mint_AdCampaignID As Integer = 0
    Private mint_AgreementID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_SalesID As Integer = 0
    Private mint_AdCampaignTypeID As Integer = 0
    ''' <summary>
    ''' Two quote characters form an empty SQL string literal, so text columns that are never set
    ''' still fit into the statements as written.
    ''' </summary>
    Private mstr_Descr As String = "''"
    Private mstr_Notes As String = "''"
    Private mdec_Quota As Double = 0
    Private mdec_Target As Double = 0
    Private mdec_InitialInvestmentRecoup As Double = 0
    Private mdec_Split_Client As Double = 0
    Private mdec_Split_Seller As Double = 0
    Private mint_AssignedTo As Integer = 0
    Private mstr_StartDate As String = "''"
    Private mstr_EndDate As String = "''"
    Private mint_Closed As Integer = 0
    Private mint_WorkingWithProfileID As Integer = 0
    Private mstr_Status As String = "''"

    ''' <summary>
    ''' Written by both Insert and Update, so it must be set whenever the campaign belongs to an
    ''' agreement year.
    ''' </summary>
    Private mint_AdAgreementYearID As Integer = 0
    Private mint_PhaseID As Integer = 0

    Public Property [AdCampaignID]() As Integer
        Get
            Return mint_AdCampaignID
        End Get
        Set(ByVal value As Integer)
            mint_AdCampaignID = value
        End Set
    End Property
 
    Public Property [AgreementID]() As Integer
        Get
            Return mint_AgreementID
        End Get
        Set(ByVal value As Integer)
            mint_AgreementID = value
        End Set
    End Property
 
    Public Property [ProfileID]() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property
 
    Public Property [SalesID]() As Integer
        Get
            Return mint_SalesID
        End Get
        Set(ByVal value As Integer)
            mint_SalesID = value
        End Set
    End Property
 
    Public Property [AdCampaignTypeID]() As Integer
        Get
            Return mint_AdCampaignTypeID
        End Get
        Set(ByVal value As Integer)
            mint_AdCampaignTypeID = value
        End Set
    End Property
 
    Public Property [Descr]() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            ' Same quoting as the other text setters: wrapped in single quotes with embedded
            ' quotes doubled, and the getter returns the quoted form.
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
 
    Public Property [Notes]() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
 
    Public Property [Quota]() As Double
        Get
            Return mdec_Quota
        End Get
        Set(ByVal value As Double)
            mdec_Quota = value
        End Set
    End Property
 
    Public Property [Target]() As Double
        Get
            Return mdec_Target
        End Get
        Set(ByVal value As Double)
            mdec_Target = value
        End Set
    End Property
 
    Public Property [InitialInvestmentRecoup]() As Double
        Get
            Return mdec_InitialInvestmentRecoup
        End Get
        Set(ByVal value As Double)
            mdec_InitialInvestmentRecoup = value
        End Set
    End Property
 
    Public Property [Split_Client]() As Double
        Get
            Return mdec_Split_Client
        End Get
        Set(ByVal value As Double)
            mdec_Split_Client = value
        End Set
    End Property
 
    Public Property [Split_Seller]() As Double
        Get
            Return mdec_Split_Seller
        End Get
        Set(ByVal value As Double)
            mdec_Split_Seller = value
        End Set
    End Property
 
    Public Property [AssignedTo]() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal value As Integer)
            mint_AssignedTo = value
        End Set
    End Property
 
    Public Property [StartDate]() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal value As String)
            mstr_StartDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
 
    Public Property [EndDate]() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal value As String)
            mstr_EndDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
 
    Public Property [Closed]() As Integer
        Get
            Return mint_Closed
        End Get
        Set(ByVal value As Integer)
            mint_Closed = value
        End Set
    End Property
 

    Public Property [WorkingWithProfileID]() As Integer
        Get
            Return mint_WorkingWithProfileID
        End Get
        Set(ByVal value As Integer)
            mint_WorkingWithProfileID = value
        End Set
    End Property

    Public Property [Status]() As String
        Get
            Return mstr_Status
        End Get
        Set(ByVal value As String)
            mstr_Status = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property [AdAgreementYearID]() As Integer
        Get
            Return mint_AdAgreementYearID
        End Get
        Set(ByVal value As Integer)
            mint_AdAgreementYearID = value
        End Set
    End Property

    Public Property [PhaseID]() As Integer
        Get
            Return mint_PhaseID
        End Get
        Set(ByVal value As Integer)
            mint_PhaseID = value
        End Set
    End Property

    Public Sub New()
        ' The decimal fields below are turned into SQL text with ToString, so they rely on this
        ' en-US culture as described for IG_AdAgreementYear.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub
 
    ''' <summary>
    ''' When CopyItemsFromMostRecentCampaign is True, it inserts the campaign row, keeps the
    ''' returned value as AdCampaignID, then copies items from the agreement's latest earlier
    ''' campaign into the new one. Both statements use the same IG_Data instance.
    ''' </summary>
    Public Sub InsertAdCampaign(ByVal CopyItemsFromMostRecentCampaign As Boolean)
        Try
            Dim ObjectData As New IG_Data("")
            ' The column list leaves out AdCampaignID, which is taken from the insert's return
            ' value further down.
            Dim strSQL As String = "Insert Into AdCampaign(AgreementID, ProfileID, SalesID, AdCampaignTypeID, Descr, Notes, Quota, Target, InitialInvestmentRecoup, Split_Client, Split_Seller, AssignedTo, StartDate, EndDate, Closed, WorkingWithProfileID, Status, AdAgreementYearID, PhaseID)" & _
            "VALUES(" & mint_AgreementID.ToString & ", " & mint_ProfileID.ToString & ", " & mint_SalesID.ToString & ", " & mint_AdCampaignTypeID.ToString & ", " & mstr_Descr & ", " & mstr_Notes & ", " & mdec_Quota.ToString & ", " & mdec_Target.ToString & ", " & mdec_InitialInvestmentRecoup.ToString & ", " & mdec_Split_Client.ToString & ", " & mdec_Split_Seller.ToString & ", " & mint_AssignedTo.ToString & ", " & mstr_StartDate & ", " & mstr_EndDate & ", " & mint_Closed.ToString & ", " & mint_WorkingWithProfileID.ToString & ", " & mstr_Status & ", " & mint_AdAgreementYearID.ToString & ", " & mint_PhaseID.ToString & ")"

            If CopyItemsFromMostRecentCampaign Then
                ' The XElement only serves as a holder for multi-line text: Add puts the script in
                ' as text content, and Value reads it back unchanged.
                Dim oXDoc As New XElement("xml")
                ' T-SQL that finds the highest AdCampaignID under the agreement that has at least
                ' one item, then copies its items to the new campaign with only the quantity still
                ' unordered. For example, Quantity 10 with ordered details of 3 and 4 copies as 3;
                ' ordered 12 copies as 0; with no order details ISNULL gives 0 and all 10 are
                ' copied. The insert is positional, so the select list must match the order of
                ' AdCampaignItem's columns. If no campaign qualifies, the subquery yields NULL and
                ' no rows are copied.
                oXDoc.Add("
                                        Declare @AgreementID as int
                                        Declare @NewAdCampaignID as int
                                        Set @AgreementID = [[AgreementID]]
                                        Set @NewAdCampaignID = [[NewAdCampaignID]]

                                        Insert Into 
                                        AdCampaignItem
                                        Select @NewAdCampaignID, ItemNum, Descr, Quantity = CASE WHEN ISNULL((Select sum(Quantity) From AdCampaignOrderDetails Where AdCampaignOrderDetails.AdCampaignItemID = AdCampaignItem.AdCampaignItemID), 0)  >= AdCampaignItem.Quantity THEN 0 ELSE AdCampaignItem.Quantity - ISNULL((Select sum(Quantity) From AdCampaignOrderDetails Where AdCampaignOrderDetails.AdCampaignItemID = AdCampaignItem.AdCampaignItemID), 0) END, Rate, taxpercent, taxFlatfee, DefaultServiceperiodMonths From AdCampaignItem Where AdCampaignItem.AdCampaignID = (Select Top 1 AdCampaign.AdCampaignID From AdCampaign Inner Join AdCampaignItem AdCampaignItem2 On AdCampaign.AdCampaignID = AdCampaignItem2.AdCampaignID Where AdCampaign.AgreementID = @AgreementID order By AdCampaignID DESC)
                                        ")

                ' Must run before the placeholders are filled, because [[NewAdCampaignID]] takes
                ' the key this insert returns.
                mint_AdCampaignID = ObjectData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
                ' Plain text replacement of the two placeholders with the integer IDs, done after
                ' the first insert so the script points at the new row.
                Dim strSQL2 As String = oXDoc.Value.Replace("[[AgreementID]]", mint_AgreementID.ToString).Replace("[[NewAdCampaignID]]", mint_AdCampaignID.ToString)
                ' Goes through ExecuteInsertCommand although the script copies several rows. Its
                ' return value is not used.
                ObjectData.ExecuteInsertCommand(strSQL2, Nothing, Nothing)
            End If

            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
 
    ''' <summary>
    ''' Overwrites every AdCampaign column, AgreementID and AdAgreementYearID included, from the
    ''' fields and matches on AdCampaignID.
    ''' </summary>
    Public Sub UpdateAdCampaign()
        Try
            Dim ObjectData As New IG_Data("")
            Dim strSQL As String = "Update AdCampaign Set AgreementID = " & mint_AgreementID.ToString & ", ProfileID = " & mint_ProfileID.ToString & " , SalesID = " & mint_SalesID.ToString & " , AdCampaignTypeID = " & mint_AdCampaignTypeID.ToString & " , Descr = " & mstr_Descr & " , Notes = " & mstr_Notes & " , Quota = " & mdec_Quota.ToString & " , Target = " & mdec_Target.ToString & " , InitialInvestmentRecoup = " & mdec_InitialInvestmentRecoup.ToString & " , Split_Client = " & mdec_Split_Client.ToString & " , Split_Seller = " & mdec_Split_Seller.ToString & " , AssignedTo = " & mint_AssignedTo.ToString & " , StartDate = " & mstr_StartDate & " , EndDate = " & mstr_EndDate & " , Closed = " & mint_Closed.ToString & ",  WorkingWithProfileID = " & mint_WorkingWithProfileID.ToString & ", Status = " & mstr_Status & ", AdAgreementYearID = " & mint_AdAgreementYearID.ToString & ", PhaseID = " & mint_PhaseID.ToString & " Where AdCampaignID = " & mint_AdCampaignID.ToString
            ObjectData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Refuses the delete while dependent rows exist, checking order details, then orders, then
    ''' items, and throws on the first non-zero count. It never removes the dependent rows itself.
    ''' </summary>
    Public Sub DeleteAdCampaign()
        Try
            Dim ObjectData As New IG_Data("")
            Dim strSQL As String = ""
            ' Order details link to the campaign only through AdCampaignOrder, so they are counted
            ' through a subquery on OrderID.
            strSQL = "Select count(*) From AdCampaignOrderDetails Where OrderID in  (Select OrderID From AdCampaignOrder Where AdCampaignOrder.AdCampaignID = " & mint_AdCampaignID.ToString & ")"
            ' The count comes back through ExecuteScalarCommand as a number and CInt converts it.
            ' Any value above 0 stops the method before the Delete runs.
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an AdCampaign with AdCampaignOrderDetails records.  Please delete them first.")
            End If
            ' Runs only when no order details were found, so the exception message names the
            ' deepest dependent level that still has rows.
            strSQL = "Select count(*) From AdCampaignOrder Where AdCampaignID = " & mint_AdCampaignID.ToString
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an AdCampaign with AdCampaignOrder records.  Please delete them first.")
            End If
            ' Items are checked last. Items made by the copy in InsertAdCampaign block the delete
            ' until they are removed.
            strSQL = "Select count(*) From AdCampaignItem Where AdCampaignID  = " & mint_AdCampaignID.ToString
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an AdCampaign with AdCampaignItem records.  Please delete them first.")
            End If
            ' Reached only after all three counts are 0. The checks and this delete run as
            ' separate commands.
            strSQL = "Delete From AdCampaign Where AdCampaignID = " & mint_AdCampaignID.ToString
            ObjectData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
End Class

''' <summary>
''' Holds one AdCampaignAgreement row, the parent of AdCampaign rows through AgreementID.
''' </summary>
Public Class IG_AdCampaignAgreement
    ''' <summary>
    ''' Key of the agreement. InsertAdCampaignAgreement sets it from the insert's return value, and
    ''' the update and delete methods match on it but never write it as a column.
    ''' </summary>
    Private mint_AgreementID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_SalesID As Integer = 0
    Private mint_AgreementTypeID As Integer = 0
    Private mstr_Descr As String = "''"
    Private mstr_Notes As String = "''"
    Private mdbl_Quota As Double = 0
    Private mdbl_Target As Double = 0
    Private mdbl_InitialInvestmentRecoup As Double = 0
    Private mdbl_Split_Client As Double = 0
    Private mdbl_Split_Seller As Double = 0
    Private mint_AssignedTo As Integer = 0
    Private mstr_StartDate As String = "''"
    Private mstr_EndDate As String = "''"
    Private mint_Closed As Integer = 0
    Private mint_WorkingWithProfileID As Integer = 0
    ''' <summary>
    ''' Same empty-literal default and quoting rule as the other text fields.
    ''' </summary>
    Private mstr_ContractDate As String = "''"
    Private mint_ProjectID As Integer = 0

    Private mint_InvoiceMethod As Integer = 0

    Private mint_ClassID As Integer = 0
    Private mint_StatusID As Integer = 0
    ''' <summary>
    ''' Also written on its own by UpdateAdQuantityPerUnitType.
    ''' </summary>
    Private mint_AdQuantityPerUnitType As Integer = 0


 
    Public Property [AgreementID]() As Integer
        Get
            Return mint_AgreementID
        End Get
        Set(ByVal value As Integer)
            mint_AgreementID = value
        End Set
    End Property

    Public Property [ProfileID]() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Public Property [SalesID]() As Integer
        Get
            Return mint_SalesID
        End Get
        Set(ByVal value As Integer)
            mint_SalesID = value
        End Set
    End Property

    Public Property [AgreementTypeID]() As Integer
        Get
            Return mint_AgreementTypeID
        End Get
        Set(ByVal value As Integer)
            mint_AgreementTypeID = value
        End Set
    End Property

    Public Property [Descr]() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property [Notes]() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property [Quota]() As Double
        Get
            Return mdbl_Quota
        End Get
        Set(ByVal value As Double)
            mdbl_Quota = value
        End Set
    End Property

    Public Property [Target]() As Double
        Get
            Return mdbl_Target
        End Get
        Set(ByVal value As Double)
            mdbl_Target = value
        End Set
    End Property

    Public Property [InitialInvestmentRecoup]() As Double
        Get
            Return mdbl_InitialInvestmentRecoup
        End Get
        Set(ByVal value As Double)
            mdbl_InitialInvestmentRecoup = value
        End Set
    End Property

    Public Property [Split_Client]() As Double
        Get
            Return mdbl_Split_Client
        End Get
        Set(ByVal value As Double)
            mdbl_Split_Client = value
        End Set
    End Property

    Public Property [Split_Seller]() As Double
        Get
            Return mdbl_Split_Seller
        End Get
        Set(ByVal value As Double)
            mdbl_Split_Seller = value
        End Set
    End Property

    Public Property [AssignedTo]() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal value As Integer)
            mint_AssignedTo = value
        End Set
    End Property

    Public Property [StartDate]() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal value As String)
            mstr_StartDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property [EndDate]() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal value As String)
            mstr_EndDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property [Closed]() As Integer
        Get
            Return mint_Closed
        End Get
        Set(ByVal value As Integer)
            mint_Closed = value
        End Set
    End Property


    Public Property [WorkingWithProfileID]() As Integer
        Get
            Return mint_WorkingWithProfileID
        End Get
        Set(ByVal value As Integer)
            mint_WorkingWithProfileID = value
        End Set
    End Property

    Public Property [ContractDate]() As String
        Get
            Return mstr_ContractDate
        End Get
        Set(ByVal value As String)
            mstr_ContractDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property [ProjectID]() As Integer
        Get
            Return mint_ProjectID
        End Get
        Set(ByVal value As Integer)
            mint_ProjectID = value
        End Set
    End Property

    Public Property [InvoiceMethod]() As Integer
        Get
            Return mint_InvoiceMethod
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceMethod = value
        End Set
    End Property

    Public Property [ClassID]() As Integer
        Get
            Return mint_ClassID
        End Get
        Set(ByVal value As Integer)
            mint_ClassID = value
        End Set
    End Property

    Public Property [StatusID]() As Integer
        Get
            Return mint_StatusID
        End Get
        Set(ByVal value As Integer)
            mint_StatusID = value
        End Set
    End Property

    Public Property [AdQuantityPerUnitType]() As Integer
        Get
            Return mint_AdQuantityPerUnitType
        End Get
        Set(ByVal value As Integer)
            mint_AdQuantityPerUnitType = value
        End Set
    End Property

    Public Sub New()
        ' Sets en-US on the calling thread so the Double fields render with a period decimal mark,
        ' as in the other classes.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Inserts the agreement from the current fields and stores the returned value as AgreementID,
    ''' the key later calls match on.
    ''' </summary>
    Public Sub InsertAdCampaignAgreement()
        Try
            Dim ObjectData As New IG_Data("")
            ' AgreementID is left out of the columns because its value comes from
            ' ExecuteInsertCommand.
            Dim strSQL As String = "Insert Into AdCampaignAgreement(ProfileID, SalesID, AgreementTypeID, Descr, Notes, Quota, Target, InitialInvestmentRecoup, Split_Client, Split_Seller, AssignedTo, StartDate, EndDate, Closed, WorkingWithProfileID, ContractDate, ProjectID, InvoiceMethod, ClassID, StatusID, AdQuantityPerUnitType)" & _
            "VALUES(" & mint_ProfileID.ToString & ", " & mint_SalesID.ToString & ", " & mint_AgreementTypeID.ToString & ", " & mstr_Descr & ", " & mstr_Notes & ", " & mdbl_Quota.ToString & ", " & mdbl_Target.ToString & ", " & mdbl_InitialInvestmentRecoup.ToString & ", " & mdbl_Split_Client.ToString & ", " & mdbl_Split_Seller.ToString & ", " & mint_AssignedTo.ToString & ", " & mstr_StartDate & ", " & mstr_EndDate & ", " & mint_Closed.ToString & ", " & mint_WorkingWithProfileID.ToString & ", " & mstr_ContractDate & ", " & mint_ProjectID.ToString & ", " & mint_InvoiceMethod.ToString & ", " & mint_ClassID.ToString & ", " & mint_StatusID.ToString & ", " & mint_AdQuantityPerUnitType.ToString & ")"
            mint_AgreementID = ObjectData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateAdCampaignAgreement()
        Try
            Dim ObjectData As New IG_Data("")
            ' Rewrites all columns except the key. The object must hold every current value, or
            ' the defaults overwrite stored data.
            Dim strSQL As String = "Update AdCampaignAgreement Set ProfileID = " & mint_ProfileID.ToString & " , SalesID = " & mint_SalesID.ToString & " , AgreementTypeID = " & mint_AgreementTypeID.ToString & " , Descr = " & mstr_Descr & " , Notes = " & mstr_Notes & " , Quota = " & mdbl_Quota.ToString & " , Target = " & mdbl_Target.ToString & " , InitialInvestmentRecoup = " & mdbl_InitialInvestmentRecoup.ToString & " , Split_Client = " & mdbl_Split_Client.ToString & " , Split_Seller = " & mdbl_Split_Seller.ToString & " , AssignedTo = " & mint_AssignedTo.ToString & " , StartDate = " & mstr_StartDate & " , EndDate = " & mstr_EndDate & " , Closed = " & mint_Closed.ToString & " , WorkingWithProfileID = " & mint_WorkingWithProfileID.ToString & ", ContractDate = " & mstr_ContractDate & ", ProjectID = " & mint_ProjectID.ToString & ", InvoiceMethod = " & mint_InvoiceMethod.ToString & ", ClassID = " & mint_ClassID.ToString & ", StatusID = " & mint_StatusID.ToString & ", AdQuantityPerUnitType = " & mint_AdQuantityPerUnitType.ToString & " Where AgreementID = " & mint_AgreementID.ToString
            ObjectData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Refuses to delete the agreement while any campaign under it, or any item, order or order
    ''' detail under those campaigns, exists. Checks run from the deepest level upward and throw on
    ''' the first non-zero count.
    ''' </summary>
    Public Sub DeleteAdCampaignAgreement()
        Try
            Dim ObjectData As New IG_Data("")
            Dim strSQL As String = ""
            ' Order details are reached through two joins: detail to order by OrderID, and order
            ' to campaign by AdCampaignID, filtered on the campaign's AgreementID.
            strSQL = "Select count(*) From AdCampaignOrderDetails Where OrderID in  (Select OrderID From AdCampaignOrder Inner Join AdCampaign On AdCampaign.AdCampaignID = AdCampaignOrder.AdCampaignID Where AdCampaign.AgreementID = " & mint_AgreementID.ToString & ")"
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an agreement with AdCampaignOrderDetails records.  Please delete them first.")
            End If
            ' Counts orders of every campaign under the agreement through a subquery on
            ' AdCampaign.
            strSQL = "Select count(*) From AdCampaignOrder Where AdCampaignID in  (Select AdCampaignID From AdCampaign Where AgreementID = " & mint_AgreementID.ToString & ")"
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an agreement with AdCampaignOrder records.  Please delete them first.")
            End If
            ' Counts items of every campaign under the agreement. The items must be removed before
            ' this check passes.
            strSQL = "Select count(*) From AdCampaignItem Where AdCampaignID in  (Select AdCampaignID From AdCampaign Where AgreementID = " & mint_AgreementID.ToString & ")"
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an agreement with AdCampaignItem records.  Please delete them first.")
            End If
            ' Reached only when no orders or items remain. It still blocks the delete while empty
            ' campaigns are linked to the agreement.
            strSQL = "Select count(*) From AdCampaign Where AgreementID = " & mint_AgreementID.ToString
            If CInt(ObjectData.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                Throw New System.Exception("You cannot delete an agreement with AdCampaign records.  Please delete them first.")
            End If
            ' Removes only the agreement row. All four counts must be 0 for execution to get here.
            strSQL = "Delete From AdCampaignAgreement Where AgreementID = " & mint_AgreementID.ToString
            ObjectData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Changes one column without touching the rest, so only AgreementID and AdQuantityPerUnitType
    ''' need to be set on the object, unlike UpdateAdCampaignAgreement.
    ''' </summary>
    Public Sub UpdateAdQuantityPerUnitType()
        Try
            Dim ObjectData As New IG_Data("")
            ' Matches on AgreementID. With the default of 0, only a row whose key is 0 would
            ' change.
            Dim strSQL As String = "Update AdCampaignAgreement Set AdQuantityPerUnitType = " & mint_AdQuantityPerUnitType.ToString & " Where AgreementID = " & mint_AgreementID.ToString
            ObjectData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            ObjectData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

End Class
