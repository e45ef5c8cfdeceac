' Builds, stores and changes rows of a Billing table through hand-built SQL text, and also works
' out which anchor months fall due in a given month. Each property setter stores a value already
' in SQL literal form: strings are quoted with embedded quotes doubled, and decimals are rounded
' to two places. InsertBilling and DeleteBilling then paste those fields straight into INSERT and
' DELETE statements run through IG_Data, and write audit records through IG_Audit.
' AutoUpdateBillingItem copies an existing row into these fields, inserts a new row from them and
' marks the old row inactive. BillingItemHasAlreadyBeenRun and AutoUpdateBillingItem share
' SqlConnection1 and SqlCommand1, opening and closing the connection around each command.
Imports BelreNo

''' <summary>
''' One instance holds one billing row in memory. A single instance is reused across calls, so state
''' left by an earlier load or insert is still in the fields when the next SQL statement is built.
''' </summary>
Public Class IG_Billing
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Only BillingItemHasAlreadyBeenRun and AutoUpdateBillingItem use this connection and
    ''' SqlCommand1 directly. Its connection string is read from
    ''' WC_ApplicationManager.ApplicationInstance when the component is created, not each time it is
    ''' opened.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

#Region "==========Private Variables=========="
    ''' <summary>
    ''' Holds the key of the row. InsertBilling overwrites it with the value returned by
    ''' ExecuteInsertCommand, so after an insert it identifies the new row, and DeleteBilling uses
    ''' it in the WHERE clause.
    ''' </summary>
    Private mint_BillingID As Integer
    Private mint_ProfileID As Integer
    ''' <summary>
    ''' DateCreated, DateChanged, RevenueItem, BillingCycle and Notes get no default literal. Their
    ''' setters must be called before InsertBilling so that each has a quoted value to place in the
    ''' VALUES list.
    ''' </summary>
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    Private mstr_RevenueItem As String
    ''' <summary>
    ''' ItemNum starts at 0 and is written to the ItemNum column as is.
    ''' </summary>
    Private mint_ItemNum As Integer = 0
    Private mstr_BillingCycle As String
    ''' <summary>
    ''' Assigning Nothing to a Decimal or Integer field gives 0, so every field set to Nothing here
    ''' starts at zero and is inserted as 0.
    ''' </summary>
    Private mdec_BasePrice As Decimal = Nothing
    Private mdec_FlatFee As Decimal = Nothing
    Private mdec_UnitPrice As Decimal = Nothing
    Private mdec_Quantity As Decimal
    Private mdec_AmountPerCycle As Decimal = Nothing
    Private mint_AnchorMonth As Integer
    Private mdec_YearlyAmount As Decimal = Nothing
    Private mstr_Notes As String
    ''' <summary>
    ''' The string fields hold ready-made SQL literals, and the default "''" is an empty quoted
    ''' string. Columns the caller never sets are therefore still inserted as valid text values.
    ''' </summary>
    Private mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Evaluated when each instance is built, so a component created in December and used in
    ''' January still inserts the earlier year unless StartingYear is set.
    ''' </summary>
    Private mint_StartingYear As Integer = Now.Year
    Private mint_SoldBy As Integer = Nothing
    Private mstr_Descr As String = "''"
    Private mstr_Options As String = "''"
    Private mint_Taxable As Integer = Nothing
    Private mint_InvoiceSeparately As Integer = Nothing
    Private mint_BillManually As Integer = Nothing
    Private mint_AnchorDay As Integer = Nothing
    Private mint_ServicePeriod_StartPeriodDay As Integer = Nothing
    Private mint_ServicePeriod_EndPeriodDay As Integer = Nothing
    Private mint_ApplyDateDays As Integer = Nothing
    Private mint_Expires As Integer = Nothing
    ''' <summary>
    ''' DateExpires and DateInactive default to a quoted 1/1/1900 literal, so the insert always
    ''' supplies a date in those columns.
    ''' </summary>
    Private mstr_DateExpires As String = "'1/1/1900'"
    Private mint_Inactive As Integer = Nothing
    Private mstr_DateInactive As String = "'1/1/1900'"
    Private mstr_Attention As String = "''"
    Private mstr_Contract As String = "''"
    Private mdec_FairShare As Decimal = Nothing
    Private mint_PledgeID As Integer = Nothing
    Private mstr_BTName As String = "''"
    Private mstr_BTAddress1 As String = "''"
    Private mstr_BTAddress2 As String = "''"
    Private mstr_BTCity As String = "''"
    Private mstr_BTState As String = "''"
    Private mstr_BTZip As String = "''"
    Private mstr_BTZipExt As String = "''"
    Private mstr_STName As String = "''"
    Private mstr_STAddress1 As String = "''"
    Private mstr_STAddress2 As String = "''"
    Private mstr_STCity As String = "''"
    Private mstr_STState As String = "''"
    Private mstr_STZip As String = "''"
    Private mstr_STZipExt As String = "''"
    Private mint_CommunicateWithProfileID As Integer = Nothing
    Private mint_AllowMultipleRecords As Integer = Nothing
    Private mint_IsARB As Integer = Nothing
    Private mint_ARBID As Integer = Nothing


#End Region

    ''' <summary>
    ''' MyClass.New runs the parameterless constructor first, so InitializeComponent has set up the
    ''' connection before the component is added to the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent switches the current thread's culture to en-US, not just this object's.
    ''' Every later Decimal.ToString and Date string built on that thread, here or elsewhere, then
    ''' uses a dot decimal separator and US date order. The SQL text in this class depends on that
    ''' format.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is disposed only on an explicit Dispose call, not during
        ' finalization. SqlConnection1 and SqlCommand1 are fields, not members of components, so
        ' they are not disposed here.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()

        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

#Region "==========Public Properties=========="
    Public Property BillingID As Integer
        Get
            Return mint_BillingID
        End Get
        Set(ByVal Value As Integer)
            mint_BillingID = Value
        End Set
    End Property
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    Public Property StartingYear As Integer
        Get
            Return mint_StartingYear
        End Get
        Set(ByVal Value As Integer)
            mint_StartingYear = Value
        End Set
    End Property
    ''' <summary>
    ''' Every string property follows the same pattern: single quotes in the value are doubled and
    ''' the result is wrapped in quotes. For example, O'Neil is stored as 'O''Neil'. The getter
    ''' returns that quoted form, so code reading these properties gets SQL text, not the raw value.
    ''' </summary>
    Public Property DateCreated As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ItemNum As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_ItemNum = Value
        End Set
    End Property
    Public Property RevenueItem As String
        Get
            Return mstr_RevenueItem
        End Get
        Set(ByVal Value As String)
            mstr_RevenueItem = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Decimal.Round uses banker's rounding, so a value halfway between two cents goes to the even
    ''' cent: 2.345 becomes 2.34, and 2.355 becomes 2.36. The same applies to FlatFee, UnitPrice,
    ''' AmountPerCycle, YearlyAmount and FairShare.
    ''' </summary>
    Public Property BasePrice As Decimal
        Get
            Return mdec_BasePrice
        End Get
        Set(ByVal Value As Decimal)
            mdec_BasePrice = Decimal.Round(Value, 2)
        End Set
    End Property
    Public Property FlatFee As Decimal
        Get
            Return mdec_FlatFee
        End Get
        Set(ByVal Value As Decimal)
            mdec_FlatFee = Decimal.Round(Value, 2)
        End Set
    End Property
    Public Property UnitPrice As Decimal
        Get
            Return mdec_UnitPrice
        End Get
        Set(ByVal Value As Decimal)
            mdec_UnitPrice = Decimal.Round(Value, 2)
        End Set
    End Property
    ''' <summary>
    ''' Quantity is the only decimal property stored without rounding, so a value such as 1.125
    ''' keeps all its places in the INSERT.
    ''' </summary>
    Public Property Quantity As Decimal
        Get
            Return mdec_Quantity
        End Get
        Set(ByVal Value As Decimal)
            mdec_Quantity = Value
        End Set
    End Property
    Public Property AmountPerCycle As Decimal
        Get
            Return mdec_AmountPerCycle
        End Get
        Set(ByVal Value As Decimal)
            mdec_AmountPerCycle = Decimal.Round(Value, 2)
        End Set
    End Property
    Public Property BillingCycle As String
        Get
            Return mstr_BillingCycle
        End Get
        Set(ByVal Value As String)
            mstr_BillingCycle = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Holds a month number. GetAnchorMonths produces the month numbers 1 to 12, or 0 for an
    ''' unknown cycle.
    ''' </summary>
    Public Property AnchorMonth As Integer
        Get
            Return mint_AnchorMonth
        End Get
        Set(ByVal Value As Integer)
            mint_AnchorMonth = Value
        End Set
    End Property
    Public Property YearlyAmount As Decimal
        Get
            Return mdec_YearlyAmount
        End Get
        Set(ByVal Value As Decimal)
            mdec_YearlyAmount = Decimal.Round(Value, 2)
        End Set
    End Property
    Public Property Notes As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SoldBy As Integer
        Get
            Return mint_SoldBy
        End Get
        Set(ByVal Value As Integer)
            mint_SoldBy = Value
        End Set
    End Property
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Options As String
        Get
            Return mstr_Options
        End Get
        Set(ByVal Value As String)
            mstr_Options = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Taxable As Integer
        Get
            Return mint_Taxable
        End Get
        Set(ByVal Value As Integer)
            mint_Taxable = Value
        End Set
    End Property
    Public Property InvoiceSeparately As Integer
        Get
            Return mint_InvoiceSeparately
        End Get
        Set(ByVal Value As Integer)
            mint_InvoiceSeparately = Value
        End Set
    End Property
    Public Property BillManually As Integer
        Get
            Return mint_BillManually
        End Get
        Set(ByVal Value As Integer)
            mint_BillManually = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts any number. InsertBilling lowers values above 28 to 28 just before
    ''' inserting, so the field can read 31 until an insert runs.
    ''' </summary>
    Public Property AnchorDay As Integer
        Get
            Return mint_AnchorDay
        End Get
        Set(ByVal Value As Integer)
            mint_AnchorDay = Value
        End Set
    End Property
    Public Property ServicePeriod_StartPeriodDay As Integer
        Get
            Return mint_ServicePeriod_StartPeriodDay
        End Get
        Set(ByVal Value As Integer)
            mint_ServicePeriod_StartPeriodDay = Value
        End Set
    End Property
    Public Property ServicePeriod_EndPeriodDay As Integer
        Get
            Return mint_ServicePeriod_EndPeriodDay
        End Get
        Set(ByVal Value As Integer)
            mint_ServicePeriod_EndPeriodDay = Value
        End Set
    End Property
    Public Property ApplyDateDays As Integer
        Get
            Return mint_ApplyDateDays
        End Get
        Set(ByVal Value As Integer)
            mint_ApplyDateDays = Value
        End Set
    End Property
    Public Property Expires As Integer
        Get
            Return mint_Expires
        End Get
        Set(ByVal Value As Integer)
            mint_Expires = Value
        End Set
    End Property
    Public Property DateExpires As String
        Get
            Return mstr_DateExpires
        End Get
        Set(ByVal Value As String)
            mstr_DateExpires = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Inactive As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property
    Public Property DateInactive As String
        Get
            Return mstr_DateInactive
        End Get
        Set(ByVal Value As String)
            mstr_DateInactive = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Attention As String
        Get
            Return mstr_Attention
        End Get
        Set(ByVal Value As String)
            mstr_Attention = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Contract As String
        Get
            Return mstr_Contract
        End Get
        Set(ByVal Value As String)
            mstr_Contract = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property FairShare As Decimal
        Get
            Return mdec_FairShare
        End Get
        Set(ByVal Value As Decimal)
            mdec_FairShare = Decimal.Round(Value, 2)
        End Set
    End Property
    Public Property PledgeID As Integer
        Get
            Return mint_PledgeID
        End Get
        Set(ByVal Value As Integer)
            mint_PledgeID = Value
        End Set
    End Property
    Public Property BTName As String
        Get
            Return mstr_BTName
        End Get
        Set(ByVal Value As String)
            mstr_BTName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BTAddress1 As String
        Get
            Return mstr_BTAddress1
        End Get
        Set(ByVal Value As String)
            mstr_BTAddress1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BTAddress2 As String
        Get
            Return mstr_BTAddress2
        End Get
        Set(ByVal Value As String)
            mstr_BTAddress2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BTCity As String
        Get
            Return mstr_BTCity
        End Get
        Set(ByVal Value As String)
            mstr_BTCity = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BTState As String
        Get
            Return mstr_BTState
        End Get
        Set(ByVal Value As String)
            mstr_BTState = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BTZip As String
        Get
            Return mstr_BTZip
        End Get
        Set(ByVal Value As String)
            mstr_BTZip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BTZipExt As String
        Get
            Return mstr_BTZipExt
        End Get
        Set(ByVal Value As String)
            mstr_BTZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STName As String
        Get
            Return mstr_STName
        End Get
        Set(ByVal Value As String)
            mstr_STName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STAddress1 As String
        Get
            Return mstr_STAddress1
        End Get
        Set(ByVal Value As String)
            mstr_STAddress1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STAddress2 As String
        Get
            Return mstr_STAddress2
        End Get
        Set(ByVal Value As String)
            mstr_STAddress2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STCity As String
        Get
            Return mstr_STCity
        End Get
        Set(ByVal Value As String)
            mstr_STCity = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STState As String
        Get
            Return mstr_STState
        End Get
        Set(ByVal Value As String)
            mstr_STState = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STZip As String
        Get
            Return mstr_STZip
        End Get
        Set(ByVal Value As String)
            mstr_STZip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property STZipExt As String
        Get
            Return mstr_STZipExt
        End Get
        Set(ByVal Value As String)
            mstr_STZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CommunicateWithProfileID As Integer
        Get
            Return mint_CommunicateWithProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_CommunicateWithProfileID = Value
        End Set
    End Property
    Public Property IsARB As Integer
        Get
            Return mint_IsARB
        End Get
        Set(ByVal Value As Integer)
            mint_IsARB = Value
        End Set
    End Property
    Public Property ARBID As Integer
        Get
            Return mint_ARBID
        End Get
        Set(ByVal Value As Integer)
            mint_ARBID = Value
        End Set
    End Property
#End Region

#Region "==========Public Functions=========="

    ''' <summary>
    ''' Inserts the fields as a new Billing row, sets BillingID to the value returned by
    ''' ExecuteInsertCommand, and writes insert audit records under that key when billing auditing
    ''' is on. When TransactionConnection is passed, the insert and the audit both run on that
    ''' connection and transaction. Otherwise each runs on its own.
    ''' </summary>
    Public Sub InsertBilling(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim oData As IG_Data
            Dim sSql As String
            oData = New IG_Data("")
            ' Caps the anchor day at 28, so a value of 31 is stored as 28. This changes the field
            ' itself, so AnchorDay reads 28 afterwards.
            If mint_AnchorDay > 28 Then mint_AnchorDay = 28

            ' Runs before the SQL is built, so whatever CheckAttention leaves in the Attention
            ' field is what gets inserted.
            CheckAttention()
            ' The column list and value list are matched by position, so a column added to one
            ' must be added at the same place in the other. String fields are pasted in already
            ' quoted, while numbers come from ToString under the en-US culture set in
            ' InitializeComponent. For example, a UnitPrice of 12.5 appears as 12.50 with a dot.
            sSql = "Insert Into Billing(ProfileID, AnchorMonth, RevenueItem, Quantity, UnitPrice, BasePrice, FlatFee, " & _
                   "BillingCycle, AmountPerCycle, YearlyAmount, Notes, DateCreated, DateChanged, " & _
                   "ChangedBy, StartingYear, SoldBy, Descr, Options, Taxable, InvoiceSeparately, " & _
                   "ItemNum, BillManually, AnchorDay, ServicePeriod_StartPeriodDay, " & _
                   "ServicePeriod_EndPeriodDay, ApplyDateDay, BillingExpires, BillingExpireDate, " & _
                   "Inactive, DateInactive, Attention, Contract, FairShare, PledgeID, BTName, BTAddress1, " & _
                   "BTAddress2, BTCity, BTState, BTZip, BTZipExt, STName, STAddress1, STAddress2, " & _
                   "STCity, STState, STZip, STZipExt, CommunicateWithProfileID, " & _
                   "IsARB, ARBID)VALUES(" & mint_ProfileID.ToString & ", " & mint_AnchorMonth.ToString & ", " & _
                    mstr_RevenueItem & ", " & mdec_Quantity.ToString & ", " & mdec_UnitPrice.ToString & ", " & _
                    mdec_BasePrice.ToString & ", " & mdec_FlatFee.ToString & ", " & _
                    mstr_BillingCycle & ", " & mdec_AmountPerCycle.ToString & ", " & mdec_YearlyAmount.ToString & ", " & _
                    mstr_Notes & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ", " & Me.mint_StartingYear & ", " & _
                    mint_SoldBy.ToString & ", " & _
                    mstr_Descr & ", " & mstr_Options & ", " & mint_Taxable.ToString & ", " & mint_InvoiceSeparately.ToString & ", " & _
                    mint_ItemNum.ToString & ", " & mint_BillManually.ToString & ", " & _
                    mint_AnchorDay.ToString & ", " & mint_ServicePeriod_StartPeriodDay.ToString & ", " & mint_ServicePeriod_EndPeriodDay.ToString & ", " & mint_ApplyDateDays.ToString & ", " & mint_Expires.ToString & ", " & _
                    mstr_DateExpires & ", " & mint_Inactive.ToString & ", " & mstr_DateInactive & ", " & _
                    mstr_Attention & ", " & mstr_Contract & ", " & mdec_FairShare.ToString & ", " & _
                    mint_PledgeID.ToString & ", " & mstr_BTName & ", " & mstr_BTAddress1 & ", " & _
                    mstr_BTAddress2 & ", " & mstr_BTCity & ", " & mstr_BTState & ", " & mstr_BTZip & ", " & mstr_BTZipExt & ", " & mstr_STName & ", " & mstr_STAddress1 & ", " & _
                    mstr_STAddress2 & ", " & mstr_STCity & ", " & mstr_STState & ", " & mstr_STZip & ", " & mstr_STZipExt & ", " & _
                    mint_CommunicateWithProfileID.ToString & ", " & mint_IsARB.ToString & ", " & mint_ARBID.ToString & ")"
            ' Only the connection is tested. A connection passed without a transaction object is
            ' still handed on, with TransactionObject as Nothing.
            If TransactionConnection IsNot Nothing Then
                mint_BillingID = oData.ExecuteInsertCommand(sSql, TransactionConnection, TransactionObject)
            Else
                mint_BillingID = oData.ExecuteInsertCommand(sSql, Nothing, Nothing)
            End If

            'Auditing
            Dim oAudit As New IG_Audit
            ' The audit reads mint_BillingID, which the insert above has just set, so the records
            ' point at the new row. The True or False flag tells CreateAuditRecordsForInsert
            ' whether the given connection and transaction are in use.
            If oAudit.AuditBilling = True Then
                If TransactionConnection IsNot Nothing Then
                    oAudit.CreateAuditRecordsForInsert("BillingID", mint_BillingID, "Billing", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
                Else
                    oAudit.CreateAuditRecordsForInsert("BillingID", mint_BillingID, "Billing", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
                End If
            End If
            ' Reached only when both the insert and the audit succeed. An exception skips it and
            ' goes straight to the Catch.
            oData.Dispose()
        Catch ex As Exception
            ' Throw ex rethrows the same exception object, but its stack trace then starts at this
            ' line rather than where the failure happened.
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row whose key is in BillingID, writing the delete audit records first when
    ''' auditing is on. Neither step takes a transaction, so the audit and the delete commit
    ''' separately.
    ''' </summary>
    Public Sub DeleteBilling()
        Try
            'Audit
            Dim oAudit As New IG_Audit
            ' Runs before the DELETE, while the row still exists under mint_BillingID.
            If oAudit.AuditBilling = True Then
                oAudit.CreateAuditRecordsForDelete("BillingID", mint_BillingID, "Billing", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
            End If

            Dim oData As New IG_Data("")
            Dim sSql As String
            ' The key is an Integer, so nothing but digits and a minus sign can enter the
            ' statement. A BillingID of 0, as on a fresh instance, simply deletes no rows.
            sSql = "Delete From Billing Where BillingID = " & mint_BillingID
            oData.ExecuteDeleteCommand(sSql, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new empty ArrayList for any arguments. Neither parameter is read.
    ''' </summary>
    Public Function GetBillingIDsToRun(ByVal iMonthToRunBillingsFor As Integer, ByVal iCurrentYear As Integer) As ArrayList
        Dim alBilling As New ArrayList()
        Return alBilling
    End Function
    ''' <summary>
    ''' Returns, as Integers, every anchor month whose billings fall due in iMonthToRunBillingsFor
    ''' for the given cycle. The run month is always first in the list, followed by later months
    ''' that are still 12 or less and then earlier months that are still 1 or more.
    ''' </summary>
    Public Function GetAnchorMonths(ByVal sBillingCycle As String, ByVal iMonthToRunBillingsFor As Integer) As ArrayList
        Dim alAnchorMonths As New ArrayList()

        ' The match is against the plain cycle text. The quoted form that the BillingCycle
        ' property holds, such as 'Every Month' with its quotes, matches no case and falls to Case
        ' Else.
        Select Case sBillingCycle
            Case "Every 12 Months"
                alAnchorMonths.Add(iMonthToRunBillingsFor)
            ' The run month plus the one month six away within the same year: a run month of 8
            ' gives {8, 2}, and a run month of 3 gives {3, 9}.
            Case "Every 6 Months"
                alAnchorMonths.Add(iMonthToRunBillingsFor)
                If iMonthToRunBillingsFor + 6 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 6)
                If iMonthToRunBillingsFor - 6 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 6)
            ' Every month a multiple of three away within 1 to 12. A run month of 5 gives {5, 8,
            ' 11, 2}, and a run month of 1 gives {1, 4, 7, 10}. The result always has four entries
            ' for run months 1 to 12.
            Case "Every 3 Months"
                alAnchorMonths.Add(iMonthToRunBillingsFor)
                If iMonthToRunBillingsFor + 3 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 3)
                If iMonthToRunBillingsFor + 6 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 6)
                If iMonthToRunBillingsFor + 9 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 9)
                If iMonthToRunBillingsFor - 3 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 3)
                If iMonthToRunBillingsFor - 6 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 6)
                If iMonthToRunBillingsFor - 9 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 9)
            ' Offsets of up to eleven either way cover the whole year, so any run month from 1 to
            ' 12 yields all twelve months in this order: for example, 10 gives {10, 11, 12, 9, 8,
            ' 7, 6, 5, 4, 3, 2, 1}.
            Case "Every Month"
                alAnchorMonths.Add(iMonthToRunBillingsFor)
                If iMonthToRunBillingsFor + 1 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 1)
                If iMonthToRunBillingsFor + 2 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 2)
                If iMonthToRunBillingsFor + 3 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 3)
                If iMonthToRunBillingsFor + 4 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 4)
                If iMonthToRunBillingsFor + 5 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 5)
                If iMonthToRunBillingsFor + 6 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 6)
                If iMonthToRunBillingsFor + 7 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 7)
                If iMonthToRunBillingsFor + 8 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 8)
                If iMonthToRunBillingsFor + 9 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 9)
                If iMonthToRunBillingsFor + 10 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 10)
                If iMonthToRunBillingsFor + 11 <= 12 Then alAnchorMonths.Add(iMonthToRunBillingsFor + 11)

                If iMonthToRunBillingsFor - 1 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 1)
                If iMonthToRunBillingsFor - 2 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 2)
                If iMonthToRunBillingsFor - 3 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 3)
                If iMonthToRunBillingsFor - 4 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 4)
                If iMonthToRunBillingsFor - 5 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 5)
                If iMonthToRunBillingsFor - 6 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 6)
                If iMonthToRunBillingsFor - 7 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 7)
                If iMonthToRunBillingsFor - 8 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 8)
                If iMonthToRunBillingsFor - 9 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 9)
                If iMonthToRunBillingsFor - 10 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 10)
                If iMonthToRunBillingsFor - 11 >= 1 Then alAnchorMonths.Add(iMonthToRunBillingsFor - 11)
            ' An unrecognised cycle gives a list with the single entry 0, not an empty list, so
            ' callers get one anchor month, 0, to look for.
            Case Else
                alAnchorMonths.Add(0)
        End Select

        Return alAnchorMonths
    End Function
    ''' <summary>
    ''' Looks for invoice lines already billed for this profile and item number whose service period
    ''' ends on or after the given apply date. It returns a description of the last matching line
    ''' read, or an empty string when there is none. SqlConnection1 must be closed when this is
    ''' called, because it is opened here.
    ''' </summary>
    Public Function BillingItemHasAlreadyBeenRun(ByVal ProfileID As Integer, ByVal RevenueItemNum As Integer, ByVal ApplyDateOfBillingItemRun As Date) As String

        Try
            Dim l As Integer = 0
            Dim sReturn As String = ""
            ' The date is turned into text by string concatenation under the thread's current
            ' culture, which InitializeComponent set to en-US, and then wrapped in quotes for SQL
            ' Server to parse. ProfileID and ItemNum are not qualified with a table name, so they
            ' are resolved against the two joined tables.
            Dim sSQLString As String = "Select Invoice.InvoiceNum, Invoice.ProfileID, InvoiceLineItem.LineItemID, InvoiceLineItem.ItemNum, InvoiceLineItem.Item From InvoiceLineItem " &
                                        "Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum " &
                                        "Where ProfileID = " & ProfileID.ToString & " And ItemNum = " & RevenueItemNum.ToString & " And ServicePeriod_EndPeriod >= '" & ApplyDateOfBillingItemRun & "'"
            SqlCommand1.CommandText = sSQLString
            SqlConnection1.Open()
            Dim oReader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()

            ' Each row overwrites sReturn, so with three matches only the last one read is
            ' reported. The count l only tells whether any row was found.
            While oReader.Read
                l = l + 1
                sReturn = "Invoice Number " & oReader("InvoiceNum").ToString & " Line Item ID " & oReader("LineItemID").ToString
            End While
            oReader.Close()
            SqlConnection1.Close()

            ' The result is "" both when no row matched and, by this branch, whenever l is 0.
            ' Callers can test for an empty string to decide whether the item has been run.
            If l > 0 Then
                BillingItemHasAlreadyBeenRun = sReturn
            Else
                BillingItemHasAlreadyBeenRun = ""
            End If

        Catch ex As Exception
            ' Wraps the failure in a new Exception that keeps only the original message under a
            ' method-specific prefix. The original exception type and stack trace are not carried
            ' over.
            Throw New Exception("Error in BillingItemHasAlreadyBeenRun method call." & vbNewLine & ex.Message)
        Finally
            ' Closes the connection if an exception left it open. On the normal path it was
            ' already closed above.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Replaces a billing row with a new one: the old row's values are loaded, the new prices,
    ''' quantity, notes, anchor month, anchor day and start year are applied, a new row is inserted,
    ''' and the old row is marked inactive. The result is "Billing Updated" on success or the
    ''' exception's message on failure. Errors are returned as text, never thrown to the caller.
    ''' </summary>
    Public Function AutoUpdateBillingItem(ByVal BillingIdToChange As Integer, ByVal NewYearlyAmount As Decimal, ByVal NewAmountPerCycle As Decimal, ByVal NewUnitPrice As Decimal, ByVal NewBasePrice As Decimal, ByVal NewFlatFee As Decimal, ByVal NewQuantity As Decimal, ByVal NewNotes As String, ByVal revenueOverwriteItemNumber As Integer, ByVal revenueOverwriteItemName As String, ByVal revenueOverwriteItemDescr As String, ByVal newAnchorMonth As Integer, ByVal newAnchorDay As Integer, ByVal newStartYear As Integer) As String

        Try
            ' Selects by the Integer key, so at most the rows with that ID are read. When none
            ' match, the loop body never runs and InsertBilling uses whatever the fields already
            ' held.
            SqlCommand1.CommandText = "Select * From Billing Where BillingID = " & BillingIdToChange.ToString
            SqlConnection1.Open()
            Dim dr As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            ' Each column is routed through its property setter, so string columns are re-quoted
            ' and decimals rounded, exactly as a caller's values would be. A DBNull in any column
            ' assigned without ToString fails the Integer or Decimal conversion, and the method
            ' returns that error's message.
            While dr.Read
                ProfileID = dr("ProfileID")
                ' Both dates become the current time as text under the en-US culture, so the new
                ' row is dated now, not when the original was created.
                DateCreated = Date.Now.ToString
                DateChanged = Date.Now.ToString
                RevenueItem = dr("RevenueItem").ToString
                ItemNum = dr("ItemNum")
                BillingCycle = dr("BillingCycle").ToString
                BasePrice = NewBasePrice
                FlatFee = NewFlatFee
                UnitPrice = NewUnitPrice
                Quantity = NewQuantity
                AmountPerCycle = NewAmountPerCycle
                AnchorMonth = newAnchorMonth
                YearlyAmount = NewYearlyAmount
                Notes = NewNotes
                ' The new row is attributed to the current application user. The name goes through
                ' the ChangedBy setter, which doubles any quotes in it.
                ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                StartingYear = newStartYear
                SoldBy = dr("SoldBy")
                Descr = dr("Descr").ToString
                Options = dr("Options").ToString
                Taxable = dr("Taxable")
                InvoiceSeparately = dr("InvoiceSeparately")
                BillManually = dr("BillManually")
                AnchorDay = newAnchorDay
                ServicePeriod_StartPeriodDay = dr("ServicePeriod_StartPeriodDay")
                ServicePeriod_EndPeriodDay = dr("ServicePeriod_EndPeriodDay")
                ApplyDateDays = dr("ApplyDateDay")
                Expires = dr("BillingExpires")
                DateExpires = dr("BillingExpireDate").ToString
                Inactive = dr("Inactive")
                DateInactive = dr("DateInactive").ToString
                Attention = dr("Attention").ToString
                Contract = dr("Contract").ToString
                FairShare = dr("FairShare")
                PledgeID = dr("PledgeID")
                BTName = dr("BTName").ToString
                BTAddress1 = dr("BTAddress1").ToString
                BTAddress2 = dr("BTAddress2").ToString
                BTCity = dr("BTCity").ToString
                BTState = dr("BTState").ToString
                BTZip = dr("BTZip").ToString
                BTZipExt = dr("BTZipExt").ToString
                STName = dr("STName").ToString
                STAddress1 = dr("STAddress1").ToString
                STAddress2 = dr("STAddress2").ToString
                STCity = dr("STCity").ToString
                STState = dr("STState").ToString
                STZip = dr("STZip").ToString
                STZipExt = dr("STZipExt").ToString
                CommunicateWithProfileID = dr("CommunicateWithProfileID")
                IsARB = dr("IsARB")
                ARBID = dr("ARBID")

                ' A positive override number replaces the item's name, number and description
                ' together. Zero or a negative number keeps the values read from the old row.
                If revenueOverwriteItemNumber > 0 Then
                    RevenueItem = revenueOverwriteItemName
                    ItemNum = revenueOverwriteItemNumber
                    Descr = revenueOverwriteItemDescr
                End If
            End While
            ' The reader and connection are closed before InsertBilling runs, and before
            ' SqlConnection1 is reopened for the UPDATE below, because it cannot be opened twice.
            dr.Close()
            SqlConnection1.Close()

            ' Runs with no transaction, so the new row is committed on its own. BillingID now
            ' holds the new row's key rather than BillingIdToChange. If the UPDATE below then
            ' fails, the new row stays and the old one remains active.
            InsertBilling()

            ' Built here with the same quote doubling as the property setters, so the UPDATE text
            ' does not depend on the ChangedBy field.
            Dim sChangedBy As String = "'" & WC_ApplicationManager.ApplicationInstance.WC_Username.Replace("'", "''") & "'"
            SqlConnection1.Open()
            ' Deactivates the original row by its passed key, using the server's GetDate() for
            ' both timestamps, so the stored times come from the database clock, not this
            ' machine's.
            SqlCommand1.CommandText = "Update Billing Set Inactive = 1, DateChanged = GetDate(), ChangedBy = " & sChangedBy & ", DateInactive = GetDate() Where BillingID = " & BillingIdToChange.ToString
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            'Auditing
            Dim oAudit As New IG_Audit
            ' The Update audit record is keyed to BillingID, which InsertBilling has just set to
            ' the new row's key, not to BillingIdToChange. InsertAudit fills oAudit.AuditID, which
            ' the detail records below depend on, so it must run first.
            If oAudit.AuditBilling = True Then
                oAudit.AuditAction = "Update"
                oAudit.AuditDate = Date.Now.ToString
                oAudit.KeyName = "BillingID"
                ' The detail connection is opened once, used for both detail inserts and closed
                ' after them. The AuditID is set again before each insert because the same detail
                ' object is reused.
                oAudit.KeyValue = BillingID
                oAudit.Notes = Notes
                oAudit.TableName = "Billing"
                oAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                oAudit.InsertAudit(False, Nothing, Nothing)

                'Audit all changed fields.
                Dim intAuditCounter As Integer = 0
                Dim oAuditDetail As New IG_AuditDetails
                oAuditDetail.OpenConnection(False, Nothing, Nothing)
                oAuditDetail.AuditID = oAudit.AuditID
                oAuditDetail.FieldName = "Inactive"
                oAuditDetail.NewValue = "1"
                ' The old value is the Inactive flag copied from the original row, so a row that
                ' was already inactive is logged as going from 1 to 1.
                oAuditDetail.OldValue = Inactive.ToString
                oAuditDetail.InsertAuditDetails()

                oAuditDetail.AuditID = oAudit.AuditID
                oAuditDetail.FieldName = "DateInactive"
                oAuditDetail.NewValue = Date.Now.ToShortDateString
                ' DateInactive holds the quoted text copied from the old row, for example
                ' '1/1/1900 12:00:00 AM', so the logged old value includes the quotes. The new
                ' value is today's short date in en-US form.
                oAuditDetail.OldValue = DateInactive
                oAuditDetail.InsertAuditDetails()
                oAuditDetail.CloseConnection(False, Nothing, Nothing)
            End If

            AutoUpdateBillingItem = "Billing Updated"
        Catch ex As Exception
            ' Any failure, including the conversions, the insert, the update and the audits,
            ' becomes the returned string, so callers must compare the result with "Billing
            ' Updated" to tell success from failure.
            AutoUpdateBillingItem = ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Replaces the Attention field with an empty string only when it holds exactly the text None.
    ''' Any other value, including the quoted form the Attention setter produces, is left as it is.
    ''' </summary>
    Public Sub CheckAttention()
        If mstr_Attention = "None" Then mstr_Attention = ""
    End Sub

#End Region

End Class
