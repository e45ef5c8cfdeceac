' Maps one SalesOpportunity row onto properties, writes it to the database with SQL built from
' strings, and provides related queries. Each string property stores a ready-to-embed SQL literal,
' so InsertSalesOpportunity concatenates the fields directly. DeleteSalesOpportunity and
' UpdateSalesOpportunityEstimatedCloseDate both pass the affected rows to
' CopySalesOpportunityToHistory, and the delete acts on the SalesID this instance already holds.
' The proposal price methods read a formula from RevenueItems and evaluate it against
' Profile_View. All methods share one connection and one command, so calls on one instance must
' run one at a time.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Math
Imports BelreNo
Imports WelviNo
Public Class IG_SalesOpportunity
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Designer constructor: it chains to the parameterless constructor so InitializeComponent runs
    ''' first, then registers the component so that disposing the container also disposes it.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Held components are released only on explicit disposal (disposing True), not when called
        ' from a finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Both objects are created in InitializeComponent, which also sets the thread culture to
    ''' en-US. That culture fixes the '.' decimal separator produced by Double.ToString when amounts
    ''' are concatenated into SQL, and the M/d/yyyy pattern of Date.ToString and ToShortDateString.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Every method overwrites CommandText on this shared command and opens and closes
    ''' SqlConnection1 around each statement, so no statement depends on state left by an earlier
    ''' call.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

#End Region

	''' <summary>
	''' Key of the record. InsertSalesOpportunity fills it from the new identity value, and
	''' DeleteSalesOpportunity deletes whatever value it holds, so the caller must set it before
	''' deleting.
	''' </summary>
	Private mint_SalesID as Int32
	Public Property SalesID as Int32
		Get
			Return mint_SalesID
		End Get
		Set
			mint_SalesID = Value
		End Set
	End Property

	Private mint_ProfileID as Int32 = 0
	Public Property ProfileID as Int32
		Get
			Return mint_ProfileID
		End Get
		Set
			mint_ProfileID = Value
		End Set
	End Property

	Private mint_WorkingWithProfileID As Int32 = 0
	Public Property WorkingWithProfileID As Int32
		Get
			Return mint_WorkingWithProfileID
		End Get
		Set(value As Int32)
			mint_WorkingWithProfileID = value
		End Set
	End Property

	Private mint_ReferredByProfileID as Int32 = 0
	Public Property ReferredByProfileID as Int32
		Get
			Return mint_ReferredByProfileID
		End Get
		Set
			mint_ReferredByProfileID = Value
		End Set
	End Property

	Private mint_ItemNum As Int32 = 0
	Public Property ItemNum as Int32
		Get
			Return mint_ItemNum
		End Get
		Set
			mint_ItemNum = Value
		End Set
	End Property

	''' <summary>
	''' String properties such as this one hold SQL literals. The setter wraps the value in single
	''' quotes and doubles any embedded quote, so setting it's stores 'it''s', and the getter
	''' returns that quoted form, not the original text. The default '' inserts an empty string.
	''' </summary>
	Private mstr_Probability as String = "''"
	Public Property Probability as String
		Get
			Return mstr_Probability
		End Get
		Set
			mstr_Probability = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mstr_EstimatedClose as String = "''"
	Public Property EstimatedClose as String
		Get
			Return mstr_EstimatedClose
		End Get
		Set
			mstr_EstimatedClose = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	''' <summary>
	''' Amount properties are Doubles written into SQL with ToString, so they depend on the en-US
	''' culture for a '.' decimal separator; for example 1234.5 becomes 1234.5, not 1234,5.
	''' </summary>
	Private mdec_EstimatedAmount as Double = 0
	Public Property EstimatedAmount as Double
		Get
			Return mdec_EstimatedAmount
		End Get
		Set
			mdec_EstimatedAmount = Value
		End Set
	End Property

	Private mstr_Descr as String = "''"
	Public Property Descr as String
		Get
			Return mstr_Descr
		End Get
		Set
			mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mint_AssignedTo as Int32 = 0
	Public Property AssignedTo as Int32
		Get
			Return mint_AssignedTo
		End Get
		Set
			mint_AssignedTo = Value
		End Set
	End Property

	''' <summary>
	''' Status flags such as this one are inserted as plain integers. The read queries below treat
	''' Closed = 1 as closed and Closed = 0 as open.
	''' </summary>
	Private mint_Closed as Int32 = 0
	Public Property Closed as Int32
		Get
			Return mint_Closed
		End Get
		Set
			mint_Closed = Value
		End Set
	End Property

	Private mstr_ClosedDate as String
	Public Property ClosedDate as String
		Get
			Return mstr_ClosedDate
		End Get
		Set
			mstr_ClosedDate = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mint_Expired as Int32 = 0
	Public Property Expired as Int32
		Get
			Return mint_Expired
		End Get
		Set
			mint_Expired = Value
		End Set
	End Property

	Private mstr_ExpireDate as String
	Public Property ExpireDate as String
		Get
			Return mstr_ExpireDate
		End Get
		Set
			mstr_ExpireDate = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mdec_ActualAmount As Double = 0
	Public Property ActualAmount as Double
		Get
			Return mdec_ActualAmount
		End Get
		Set
			mdec_ActualAmount = Value
		End Set
	End Property

	Private mstr_Source as String = "''"
	Public Property Source as String
		Get
			Return mstr_Source
		End Get
		Set
			mstr_Source = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mint_lost as Int32 = 0
	Public Property Lost as Int32
		Get
			Return mint_lost
		End Get
		Set
			mint_lost = Value
		End Set
	End Property

	Private mstr_lostDate as String = "''"
	Public Property LostDate as String
		Get
			Return mstr_lostDate
		End Get
		Set
			mstr_lostDate = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mstr_lostReason as String = "''"
	Public Property LostReason as String
		Get
			Return mstr_lostReason
		End Get
		Set
			mstr_lostReason = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mstr_DateCreated as String = "''"
	Public Property dateCreated as String
		Get
			Return mstr_DateCreated
		End Get
		Set
			mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mstr_DateChanged as String = "''"
	Public Property dateChanged as String
		Get
			Return mstr_DateChanged
		End Get
		Set
			mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mstr_LastChangedby as string = "''"
	Public Property LastChangedBy as string
		Get
			Return mstr_LastChangedby
		End Get
		Set
			mstr_LastChangedby = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mstr_CreatedBy as string = "''"
	Public Property Createdby as string
		Get
			Return mstr_CreatedBy
		End Get
		Set
			mstr_CreatedBy = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mint_Started as Int32 = 0
	Public Property Started as Int32
		Get
			Return mint_Started
		End Get
		Set
			mint_Started = Value
		End Set
	End Property

	Private mstr_DateStarted as string = "''"
	Public Property DateStarted as string
		Get
			Return mstr_DateStarted
		End Get
		Set
			mstr_DateStarted = "'" & Replace(Value, "'", "''") & "'"
		End Set
	End Property

	Private mdbl_InitialPayment As Double = 0
	Public Property InitialPayment As Double
		Get
			Return mdbl_InitialPayment
		End Get
		Set(value As Double)
			mdbl_InitialPayment = value
		End Set
	End Property

	Private mstr_ProposalDescr As String = "''"
	Public Property ProposalDescr As String
		Get
			Return mstr_ProposalDescr
		End Get
		Set(value As String)
			mstr_ProposalDescr = "'" & Replace(value, "'", "''") & "'"
		End Set
	End Property

	Private mdbl_RenewalAmount As Double = 0
	Public Property RenewalAmount As Double
		Get
			Return mdbl_RenewalAmount
		End Get
		Set(value As Double)
			mdbl_RenewalAmount = value
		End Set
	End Property

	Private mstr_AgreementDescr As String = "''"
    Public Property AgreementDescr As String
        Get
            Return mstr_AgreementDescr
        End Get
        Set(value As String)
            mstr_AgreementDescr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Private mdbl_ActualRenewalAmount As Double = 0
    Public Property ActualRenewalAmount As Double
        Get
            Return mdbl_ActualRenewalAmount
        End Get
        Set(value As Double)
            mdbl_ActualRenewalAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Inserts the current property values as a new SalesOpportunity row, stores the generated key
    ''' in SalesID, and audits the insert when auditing is enabled. It returns "Sales Opportunity
    ''' Saved" on success or the exception message on failure, so callers must compare the returned
    ''' text.
    ''' </summary>
    Public Function InsertSalesOpportunity() As String
		Try
			' A missing profile is reported as a message without touching the database; 0 is the
			' default, so the caller must set ProfileID explicitly.
			If mint_ProfileID = 0 Then Return "Profile ID must be set"

			' Values follow the column list in the same order. String fields arrive already quoted
			' by their setters, and numbers are appended unquoted through ToString; adding a
			' column means adding its value at the matching position.
			Dim sSQL as string = "Insert Into SalesOpportunity(ProfileID, " & _
							"Workingwithprofileid, " & _
                            " referredbyProfileId, " & _
							" ItemNum, " & _
							" Probability, " & _
							" EsitmatedClose, " & _
							" EstimatedAmount, " & _
							" Descr, " & _
							" AssignedTo, " & _
							" Closed, " & _
							" closedDate, " & _
							" Expired, " & _
							" ExpireDate, " & _
							" ActualAmount, " & _
							" Source, " & _
							" lost, " & _
							" LostDate, " & _
							" LostReason, " & _
							" Started, " & _
							" DateStarted, " & _
							" DateCreated, " & _
							" Datechanged, " & _
							" Createdby, " & _
							" InitialPayment, " & _
							" ProposalDescr, " & _
							" RenewalAmount, " & _
							" AgreementDescr, " & _
							" LastChangedBy, " & _
							" ActualRenewalAmount) " & _
						"VALUES(" & mint_ProfileID.ToString & ", " & _
                                mint_WorkingWithProfileID.ToString & ", " & _
                                mint_ReferredByProfileID.ToString & ", " & _
								mint_ItemNum.ToString & ", " & _
								mstr_Probability & ", " & _
								mstr_EstimatedClose & ", " & _
								mdec_EstimatedAmount.ToString & ", " & _
								mstr_Descr & ", " & _
								mint_AssignedTo.ToString & ", " & _
								mint_Closed.ToString & ", " & _
								mstr_ClosedDate & ", " & _
								mint_Expired.ToString & ", " & _
								mstr_ExpireDate & ", " & _
								mdec_ActualAmount.ToString & ", " & _
								mstr_Source & ", " & _
								mint_lost.ToString & ", " & _
								mstr_lostDate & ", " & _
								mstr_lostReason & ", " & _
								mint_Started & ", " & _
								mstr_DateStarted & ", " & _
								mstr_DateCreated & ", " & _
								mstr_DateChanged & ", " & _
								mstr_CreatedBy & ", " & _
								mdbl_InitialPayment.ToString & ", " & _
								mstr_ProposalDescr & ", " & _
								mdbl_RenewalAmount.ToString & ", " & _
								mstr_AgreementDescr & ", " & _
								mstr_LastChangedby & ", " & _
								mdbl_ActualRenewalAmount & ")"

			SqlCommand1.CommandText = sSQL
			SQLConnection1.Open()
			SqlCommand1.ExecuteNonQuery()

			' @@Identity is read on the same open connection before it is closed, because the
			' value is scoped to the session that ran the insert.
			SqlCommand1.CommandText = "Select @@Identity" 'Get the Item number for the new SalesOpportunity Record.
			mint_SalesID = CType(SqlCommand1.ExecuteScalar, Int32)
			SQLConnection1.Close()

			' The audit runs only after the new SalesID is known, because it is passed in as the
			' record key.
			Dim IG_Audit As New IG_Audit
			If IG_Audit.AuditSalesOpportunity = True Then
				IG_Audit.CreateAuditRecordsForInsert("SalesID", _
				mint_SalesID, "SalesOpportunity", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
			End If

			Return "Sales Opportunity Saved"
		Catch ex As Exception
			Return ex.Message
		Finally
			' Closes the connection when an exception was raised while it was open, for example
			' when ExecuteNonQuery fails before the explicit Close.
			If SQLConnection1.State = ConnectionState.Open Then
				SQLConnection1.Close()
			End If
		End Try
	End Function

    ''' <summary>
    ''' Deletes the record whose SalesID this instance holds and copies its data to history. The
    ''' ProfileID argument is used only for the prospect-protection check, and ds must hold in
    ''' Tables(0) the loaded rows that include this SalesID. It returns a message string rather than
    ''' throwing.
    ''' </summary>
    Public Function DeleteSalesOpportunity(ByVal ProfileID As Int32, ds As DataSet) As String
        Try
            Dim IGSettings As New IG_Settings
            ' A positive user ID means another user holds protection rights on this profile. In
            ' that case the method returns a refusal message before any audit or delete is done; 0
            ' or the current user lets the delete proceed.
            Dim iUserID As Int32 = IGSettings.GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(ProfileID)
            If iUserID > 0 AndAlso
                iUserID <> WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                Return "Prospect Protection is enabled and only " & IGSettings.UserNameWithProspectProtectionRights & " may alter this Profile's Sales Opportunity records."
            End If

            '*****Audit the delete before performing
            Dim IG_Audit As New IG_Audit
            If IG_Audit.AuditSalesOpportunity = True Then
                IG_Audit.CreateAuditRecordsForDelete("SalesID",
                mint_SalesID, "SalesOpportunity", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
            End If

            Dim sSQL As String = "Delete From SalesOpportunity Where SalesID = " & mint_SalesID.ToString
            SqlCommand1.CommandText = sSQL
            SQLConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            ' The database row is already gone, so history is built from the in-memory row in ds.
            ' Only the first row with a matching SalesID is copied, and if no row matches, no
            ' history record is written.
            For Each drSO As DataRow In ds.Tables(0).Rows
                If Convert.ToInt32(drSO.Item("SalesID")) = mint_SalesID Then
                    CopySalesOpportunityToHistory(drSO)
                    Exit For
                End If
            Next

            Return "Sales Opportunity Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SQLConnection1.State = ConnectionState.Open Then
                SQLConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts one SalesOpportunityHistory record built from a SalesOpportunity DataRow. It returns
    ''' "SUCCESS" or the exception message; the row must contain every column named below, or the
    ''' lookup throws and its message is returned.
    ''' </summary>
    Public Function CopySalesOpportunityToHistory(drSO As DataRow) As String
        Try
            'Create a Opportunity History record on engagement delete. 
            Dim sSQL As String = "Insert Into SalesOpportunityHistory(SalesID, " &
                                 " ProfileID, " &
                                 " WorkingWithProfileID, " &
                                 " ReferredByProfileID, " &
                                 " ItemNum, " &
                                 " Probability, " &
                                 " EsitmatedClose, " &
                                 " EstimatedAmount, " &
                                 " Descr, " &
                                 " AssignedTo, " &
                                 " Closed, " &
                                 " ClosedDate, " &
                                 " Expired, " &
                                 " ExpireDate, " &
                                 " ActualAmount, " &
                                 " Source, " &
                                 " Lost, " &
                                 " LostDate, " &
                                 " LostReason, " &
                                 " Started, " &
                                 " DateStarted, " &
                                 " DateCreated, " &
                                 " DateChanged, " &
                                 " Createdby, " &
                                 " InitialPayment, " &
                                 " ProposalDescr, " &
                                 " RenewalAmount, " &
                                 " AgreementDescr, " &
                                 " LastChangeDate, " &
                                 " LastChangedBy, " &
                                 " PaymentTerms, " &
                                 " ProjectID, " &
                                 " ProposalURL, " &
                                 " AgreementURL, " &
                                 " DateInserted, " &
                                 " ActualRenewalAmount) " &
                    "VALUES(" & Convert.ToInt32(drSO.Item("SalesID")) & ", " &
                    drSO.Item("ProfileID").ToString & ", " &
                    drSO.Item("WorkingWithProfileID").ToString & ", " &
                    drSO.Item("ReferredByProfileID").ToString & ", " &
                    drSO.Item("ItemNum").ToString & ", " &
                    "'" & Replace(drSO.Item("Probability").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("EsitmatedClose").ToString, "'", "''") & "', " &
                    drSO.Item("EstimatedAmount").ToString & ", " &
                    "'" & Replace(drSO.Item("Descr").ToString, "'", "''") & "', " &
                    drSO.Item("AssignedTo").ToString & ", " &
                    Convert.ToInt32(drSO.Item("Closed")) & ", " &
                    "'" & Replace(drSO.Item("ClosedDate").ToString, "'", "''") & "', " &
                    Convert.ToInt32(drSO.Item("Expired")) & ", " &
                    "'" & Replace(drSO.Item("ExpireDate").ToString, "'", "''") & "', " &
                    drSO.Item("ActualAmount").ToString & ", " &
                    "'" & Replace(drSO.Item("Source").ToString, "'", "''") & "', " &
                    Convert.ToInt32(drSO.Item("Lost")) & ", " &
                    "'" & Replace(drSO.Item("LostDate").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("LostReason").ToString, "'", "''") & "', " &
                    Convert.ToInt32(drSO.Item("Started")) & ", " &
                    "'" & Replace(drSO.Item("DateStarted").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("DateCreated").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("DateChanged").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("Createdby").ToString, "'", "''") & "', " &
                    drSO.Item("InitialPayment").ToString & ", " &
                    "'" & Replace(drSO.Item("ProposalDescr").ToString, "'", "''") & "', " &
                    drSO.Item("RenewalAmount").ToString & ", " &
                    "'" & Replace(drSO.Item("AgreementDescr").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("LastChangeDate").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("LastChangedBy").ToString, "'", "''") & "', " &
                    "'" & Replace(drSO.Item("PaymentTerms").ToString, "'", "''") & "', " &
                    drSO.Item("ProjectID").ToString & ", " &
                    "'', " &
                    "'', " &
                    "'" & Replace(Date.Now.ToString, "'", "''") & "', " &
                    drSO.Item("ActualRenewalAmount").ToString & ")"
            SqlCommand1.CommandText = sSQL
            SQLConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SQLConnection1.Close()

            ' The success text differs from the other methods' messages; callers of this method
            ' test for "SUCCESS".
            Return "SUCCESS"

        Catch ex As Exception
            Return ex.Message
        Finally
            If SQLConnection1.State = ConnectionState.Open Then
                SQLConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the proposal price for an item and a profile. If the item has a
    ''' ProposalPriceFormula, that text is evaluated as a SQL select expression against the
    ''' profile's Profile_View row; otherwise the item's UnitPrice is returned. Exceptions are
    ''' rethrown to the caller.
    ''' </summary>
    Public Function GetProposalPrice(ByVal iProfileID As Int32, ByVal iItemNum As Int32) As Double
		Dim dbl As Double = 0.0
		Try
			Dim sFormula As String = ""
			Dim dbl_default As Double = 0.0
			SqlCommand1.CommandText = "Select ProposalPriceFormula, UnitPrice From RevenueItems Where ItemNum = " & iItemNum.ToString
			Me.SQLConnection1.Open()
			Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
			' If several rows match, the last one read wins. If no row matches, the formula stays
			' empty and the default stays 0, so the method returns 0.
			While dr.Read
				sFormula = dr.GetString(0).Trim
				dbl_default = dr.GetDouble(1)
			End While
			dr.Close()
			Me.SQLConnection1.Close()

			' The formula is inserted verbatim into the select list. For example, a formula of 100
			' * 2 with profile 5 runs Select top 1 100 * 2 From Profile_View Where
			' Profile_ProfileID = 5 and returns 200.
			If sFormula.Trim<> "" then
                SqlCommand1.CommandText = "Select top 1 " & sFormula & " From Profile_View Where Profile_ProfileID = " & iProfileID.ToString
                Me.SQLConnection1.Open()
			dbl = CType(SqlCommand1.ExecuteScalar, Double)
			Me.SQLConnection1.Close()
			else
				dbl = dbl_default
			end if
			Return dbl
		Catch ex As Exception
			Throw ex
		Finally
			' Reached after both success and rethrow, so a reader or scalar failure never leaves
			' the shared connection open.
			If Me.SQLConnection1.State = ConnectionState.Open Then
				Me.SQLConnection1.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Same formula evaluation as GetProposalPrice, but it uses ProposalRenewalFormula and has no
	''' unit-price fallback.
	''' </summary>
	Public Function GetProposalRenewalPrice(ByVal iProfileID As Int32, ByVal iItemNum As Int32) As Double
		Dim dbl As Double = 0.0
		Try
			Dim sFormula As String = ""
			SqlCommand1.CommandText = "Select ProposalRenewalFormula From RevenueItems Where ItemNum = " & iItemNum.ToString
			Me.SQLConnection1.Open()
			' A NULL formula becomes an empty string through DBNull.ToString, which then takes the
			' 0.0 branch.
			sFormula = SqlCommand1.ExecuteScalar.ToString
			Me.SQLConnection1.Close()

			If sFormula.Trim <> "" Then
                SqlCommand1.CommandText = "Select top 1 " & sFormula & " From Profile_View Where Profile_ProfileID = " & iProfileID.ToString
                Me.SQLConnection1.Open()
				dbl = CType(SqlCommand1.ExecuteScalar, Double)
				Me.SQLConnection1.Close()
			Else
				' A blank renewal formula yields 0 rather than any stored price.
				dbl = 0.0
			End If
			Return dbl
		Catch ex As Exception
			Throw ex
		Finally
			If Me.SQLConnection1.State = ConnectionState.Open Then
				Me.SQLConnection1.Close()
			End If
		End Try
	End Function

    ''' <summary>
    ''' Sets a new estimated close date on every listed SalesID, stamps the change time and the
    ''' current user, then writes a history record for each affected row. Exceptions are rethrown.
    ''' </summary>
    Public Sub UpdateSalesOpportunityEstimatedCloseDate(NewEstimatedClose As Date, arySalesIDs As ArrayList)
        Try
            Dim dat As New IG_Data("")
            Dim datatableEC As New DataTable
            ' The rows are loaded before the update, so the history records created afterwards
            ' hold the previous values, including the old EsitmatedClose.
            dat.GetDataAdapter("SELECT * FROM SalesOpportunity WHERE SalesID in (" & dat.ConvertArraylistToCommaSeperatedString(arySalesIDs) & ")", Nothing, Nothing, CommandType.Text, Nothing).Fill(datatableEC)

            ' The date is written in the thread culture's short pattern (M/d/yyyy under en-US).
            ' DateChanged and LastChangeDate use the server clock through GetDate(), and quotes in
            ' the user name are doubled.
            Dim sSQL As String = "Update SalesOpportunity Set EsitmatedClose = '" & NewEstimatedClose.ToShortDateString & "', " &
                "DateChanged = GetDate(), LastChangeDate = GetDate(), LastChangedBy = '" & Replace(WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "' " &
            "Where SalesID in (" & dat.ConvertArraylistToCommaSeperatedString(arySalesIDs) & ")"
            dat.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
            dat.Dispose()

            ' Each pre-update snapshot row gets its own history record; the result string of each
            ' copy is not inspected here.
            For Each drSO As DataRow In datatableEC.Rows
                CopySalesOpportunityToHistory(drSO)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns SalesID, item description and ClosedDate for the profile's closed opportunities,
    ''' newest close first. The item description comes from a left join, so it is NULL when the
    ''' ItemNum has no RevenueItems row.
    ''' </summary>
    Public Function GetClosedSalesOpportunities(profileID As String) As DataTable
        Dim dtStageBreakdown As New DataTable()
        Try
            Dim graphDAT As New IG_Data("")
            ' The text is parsed as an invariant-culture integer, so surrounding spaces are
            ' allowed but " 12a" throws a FormatException. Because only the parsed number reaches
            ' the SQL, the string is never embedded as given.
            Dim iProfileID As Int32 = Int32.Parse(profileID.Trim, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            Dim strSQL As String = "SELECT SalesOpportunity.SalesID, RevenueItems.Descr, SalesOpportunity.ClosedDate FROM SalesOpportunity Left Outer Join RevenueItems ON RevenueItems.ItemNum = SalesOpportunity.ItemNum WHERE SalesOpportunity.Closed = 1 AND SalesOpportunity.ProfileID = " + iProfileID.ToString(Globalization.CultureInfo.InvariantCulture) + " ORDER BY ClosedDate DESC"
            graphDAT.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtStageBreakdown)
        Catch ex As Exception
            Throw ex
        End Try
        Return dtStageBreakdown
    End Function

    ''' <summary>
    ''' Returns the profile's open opportunities plus those closed within the last 30 days, with
    ''' their status flags and estimated amount, largest amount first.
    ''' </summary>
    Public Function GetOpenAnd30DaysClosedSalesOpportunities(profileID As String) As DataTable
        Dim dtSalesOpportunities As New DataTable()
        Try
            Dim SalesOpportunityDAT As New IG_Data("")
            Dim iProfileID As Int32 = Int32.Parse(profileID.Trim, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            ' GetDate() - 30 subtracts 30 days in SQL Server datetime arithmetic. An opportunity
            ' closed 10 days ago is included, one closed 45 days ago is not, and open ones (Closed
            ' = 0) are included regardless of date.
            Dim strSQL As String = "SELECT SalesOpportunity.SalesID, RevenueItems.Descr, SalesOpportunity.Closed, SalesOpportunity.Started, SalesOpportunity.Lost, SalesOpportunity.Expired, SalesOpportunity.EstimatedAmount FROM SalesOpportunity Left Outer Join RevenueItems ON RevenueItems.ItemNum = SalesOpportunity.ItemNum WHERE (SalesOpportunity.Closed = 0 OR (SalesOpportunity.Closed = 1 AND SalesOpportunity.ClosedDate > GetDate() - 30)) AND SalesOpportunity.ProfileID = " + iProfileID.ToString(Globalization.CultureInfo.InvariantCulture) + " ORDER BY EstimatedAmount DESC"
            SalesOpportunityDAT.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtSalesOpportunities)
        Catch ex As Exception
            Throw ex
        End Try
        Return dtSalesOpportunities
    End Function

End Class
