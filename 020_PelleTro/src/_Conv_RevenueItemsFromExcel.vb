' Copies revenue items from an Excel worksheet into the application's revenue-item table. A caller
' sets both connection strings, calls InitializeConversion to build the OleDb adapter and the
' conversion gateway, passes a StatusMessage through SetStatusMessage, and then calls
' RunConversion. RunConversion reads the sheet into a plain DataTable, maps each row into a new
' RevenueItems row filled with fixed defaults, and hands that table to the gateway to write.
#Region "Imports"

Imports PelleTro.DsRevenueItems
Imports System.Data.OleDb

#End Region

Public Class _Conv_RevenueItemsFromExcel
#Region "Instance Variables"

    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Built in InitializeConversion from the destination connection string. It supplies the IFNull
    ''' helper used while mapping rows and the final table write.
    ''' </summary>
    Dim mobj_ConversionGateway As Belbenix_Conversion

    'ado.net elements

    Private mstr_SourceConnectionString As String = "" 'The Connection String to the Source Workbook
    Private mstr_DestinationConnectionString As String = "" 'The Connection String to the Membership Registry Database

    Dim mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection  'Sets the Connection to the Foreign Database
    Dim mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Receives the worksheet rows from the adapter's Fill and is then walked row by row in
    ''' RunConversion.
    ''' </summary>
    Dim mobj_SourceTable_RevenueItems As New DataTable
    'Destination Tables in Data Access Layer
    Dim mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable

    Dim mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Dim mobj_Message As StatusMessage

#End Region

#Region "Properties"

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Must run after both connection strings are set, because it reads them here to build the
    ''' source connection and the gateway.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            'Source Database Access
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            With mobj_SourceDataAdapter
                .SelectCommand = New OleDbCommand
                .SelectCommand.Connection = mobj_SourceConnectionObject
                ' Allows up to 360 seconds for the worksheet query.
                .SelectCommand.CommandTimeout = 360
            End With
            'Destination Database Access
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, which reports completion through this object.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    Public Sub RunConversion()
        Try
            Dim lint_MemberID As Integer = 1
            Dim lobj_Table_Org_Record As DataRow
            Dim lobj_RevenueItems As DsRevenueItems.RevenueItemsRow
            Dim larr_Values As New ArrayList
            Dim lobj_Account As dsAccounts1.AccountsRow

            'Get the Source Data
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [gacc$] where itemnum > 0"
            ' Fill opens and closes the connection itself when it is closed, so no explicit Open
            ' is needed.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_RevenueItems)


            For Each lobj_Table_Org_Record In mobj_SourceTable_RevenueItems.Rows

                lobj_RevenueItems = mobj_DestTable_RevenueItems.NewRevenueItemsRow
                With lobj_RevenueItems
                    ' IFNull is given 0 as the fallback for itemnum, and "" as the fallback for
                    ' the text columns below.
                    .ItemNum = CInt(mobj_ConversionGateway.IFNull(lobj_Table_Org_Record.Item("itemnum"), 0))
                    .ItemName = mobj_ConversionGateway.IFNull(lobj_Table_Org_Record.Item("desc"), "").ToString.Trim
                    .Descr = mobj_ConversionGateway.IFNull(lobj_Table_Org_Record.Item("desc"), "").ToString.Trim
                    .DebitAccount = ""
                    .CreditAccount = ""
                    .UnitPrice = 0
                    .BasePrice = 0
                    .FlatFee = 0
                    .DuesType = False
                    ' Any non-empty taxable cell gives True. For example, "Y" gives True and a
                    ' blank cell gives False.
                    .Taxable = IIf(mobj_ConversionGateway.IFNull(lobj_Table_Org_Record.Item("taxable"), "") <> "", True, False)
                    .DeferredRevenue = False
                    .NormalBalance = "Credit"
                    .AccountingPackageID = 0
                    .CashBasis = False
                    .TaxType = False
                    .TaxPercent = 0
                    .DateCreated = Date.Now
                    .DateChanged = Date.Now
                    mobj_DestTable_RevenueItems.Rows.Add(lobj_RevenueItems)
                    lint_MemberID = lint_MemberID + 1
                    ' CreditAccount is always "" here. The first row therefore adds one account
                    ' row and puts "" in larr_Values, and later rows add none.
                    If larr_Values.Contains(.CreditAccount) = False Then
                        lobj_Account = mobj_DestTable_Accounts.NewAccountsRow
                        lobj_Account.Descr = .ItemName
                        lobj_Account.AccountNum = .CreditAccount
                        lobj_Account.AccountingPackageID = .AccountingPackageID
                        larr_Values.Add(lobj_Account.AccountNum)
                        mobj_DestTable_Accounts.Rows.Add(lobj_Account)
                    End If
                End With


            Next


            ' Only the revenue-item table goes to the gateway. The completion message is added
            ' only after this call returns without error.
            mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, False, True, Nothing)
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' Wraps the innermost exception's text in a new Exception, so callers get its message
            ' string but not its original type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region

End Class
