' Converts member dues data from a source SQL Server database into billing rows in a destination
' database. A caller sets both connection strings, calls InitializeConversion to build the
' connections, adapters and gateway, and hands over a StatusMessage through SetStatusMessage
' before running anything. RunConversion reads 2015 dues rows and writes each one with its own
' INSERT through InsertBilling. Add_EVLEVIA_Billings instead builds a typed billing table in
' memory and gives it to the gateway in one call at the end. Failures are rethrown as new
' exceptions carrying the base exception's full text.
Imports System.Data.SqlClient

Public Class _Conv_BillingInsert
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so InitializeComponent has run
        ' before the component is registered with the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not on the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

#Region "Declarations"
    ''' <summary>
    ''' Created in InitializeConversion; Add_EVLEVIA_Billings uses it for null defaults and the
    ''' final table write, so that method needs InitializeConversion to have run first.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' Keyed by revenue item name, with the item number as the value; Hashtable.Add throws on a
    ''' repeated key, so two items sharing a name, or a second fill, raise an error.
    ''' </summary>
    Private mhst_RevenueItems As New Hashtable
    Private mobj_SourceConnectionObject As SqlConnection
    Private mobj_SourceDataAdapter As SqlDataAdapter
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Held at class level, so Fill adds to whatever rows an earlier CreateBillings call left in
    ''' it.
    ''' </summary>
    Private mobj_SourceTable_Billing As New DataTable
    ''' <summary>
    ''' Both conversion methods call AddMessage on this, so SetStatusMessage must be called before
    ''' either runs.
    ''' </summary>
    Private mobj_Message As StatusMessage 'Tracks the progress of the conversion for meaningful feedback to the GUI.
#End Region

    ''' <summary>
    ''' InitializeConversion passes this value to the source connection when it creates it, so set
    ''' it before that call.
    ''' </summary>
    Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Only builds objects and opens nothing; SqlDataAdapter.Fill opens a closed connection and
    ''' closes it again. Calling this again replaces every connection, adapter and the gateway.
    ''' </summary>
    Public Sub InitializeConversion()
        'Purpose:   Initializes all variables needed for the billing conversion
        'Arguments: Takes no arguments
        'Returns:   Nothing
        Try
            'Initialize a SQL Server connection object on the source database
            mobj_SourceConnectionObject = New SqlConnection(mstr_SourceConnectionString)

            'Initialize a SQL Server dataadapter object on the source database
            mobj_SourceDataAdapter = New SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject

            'Set command timeout to 6 minutes
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            'Initialize a SQL Server connection object on the destination database
            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)

            'Initialize a SQL Server dataadapter object on the destination database
            mobj_DestinationDataAdapter = New SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject

            'Set command timeout to 6 minutes
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            'Initialize the ConversionGateway object with the connection string
            'to the destination database so that it has a connection object available
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            'Pass the error on up to the caller
            Throw ex
        End Try
    End Sub

    Public Sub SetStatusMessage(StatusMessage As StatusMessage)
        Me.mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Runs only the 2015 dues pass; Add_EVLEVIA_Billings must be called separately.
    ''' </summary>
    Public Sub RunConversion()
        CreateBillings()
    End Sub

    Public Sub CreateBillings()
        Try
            ' The subquery drops profiles that already have an active billing row with item number
            ' 1 in the database the source connection reaches; ordering by profile ID makes the
            ' inserts follow that order.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select name, cert, dues, profileid from _2015_dues where profileid not in(select profileid from billing where itemnum = 1 and inactive = 0) order by profileid"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Billing)

            Dim ProfileID, ItemNum, AnchorMonth, Quantity As Integer
            Dim UnitPrice As Double
            Dim RevenueItem, Description As String
            Dim Inactive As Boolean

            For Each row As DataRow In mobj_SourceTable_Billing.Rows
                ProfileID = row("profileid")
                ' Rounding to whole units uses the default round-half-to-even rule, so 124.5
                ' becomes 124 and 125.5 becomes 126.
                UnitPrice = Math.Round(row("dues"), 0)
                ' Every row gets the same item number, anchor month, quantity, item name and
                ' description; only the profile and the amount vary.
                ItemNum = 1
                AnchorMonth = 1
                Quantity = 1
                RevenueItem = "Charter Member Dues"
                Description = "2015 Dues"
                Inactive = False
                InsertBilling(ProfileID, AnchorMonth, ItemNum, UnitPrice, RevenueItem, Description, Quantity, Inactive)
            Next

            ' Reached only after every row has been inserted; an exception skips this message.
            mobj_Message.AddMessage("Update Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            'Pass the error on up to the caller
            Throw New Exception(ex.GetBaseException.ToString) 'This way we actually get the oringinal error message and stack trace
        End Try
    End Sub


    ''' <summary>
    ''' Opens its own connection on each call instead of using the adapter connections, so each row
    ''' is inserted and committed separately; rows written before a failure stay written.
    ''' </summary>
    Public Function InsertBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer, ByVal intItemNum As Integer, ByVal dblAmt As Double, ByVal strRevItem As String, ByVal strDescr As String, ByVal intQuantity As Integer, ByVal bolInactive As Boolean)
        Try
            'Make sure the connection to the destination database is open
            Dim ConnectionObject As SqlConnection = New SqlConnection(mstr_DestinationConnectionString)
            ConnectionObject.Open()
            Dim Command As SqlCommand = New SqlCommand
            Command.Connection = ConnectionObject
            ' Numbers, dates and the inactive flag are built into the text, while the item name
            ' and description are parameters. The anchor day is 1, the base price is 0 and the
            ' starting year is '2014'. The amount fills unitprice, amountpercycle and
            ' yearlyamount, so 150 gives 150 in all three. The Boolean becomes the text True or
            ' False, and DateTime.Now.ToString follows the current culture's format.
            Command.CommandText = "insert into billing(profileid, anchormonth, anchorday, itemnum, revenueitem, descr, quantity, unitprice, baseprice, amountpercycle, yearlyamount, billingcycle, datecreated, datechanged, changedby, startingyear, inactive) values(" & intProfileID & "," & intAnchorMonth & "," & 1 & "," & intItemNum & ",@revenueitem, @descr," & intQuantity & "," & dblAmt & "," & 0 & "," & dblAmt & "," & dblAmt & ",'Every 12 Months','" & DateTime.Now.ToString & "','" & DateTime.Now.ToString & "', 'cv insert', '2014', '" & bolInactive & "')"
            ' If with one argument sends a Nothing name or description as an empty string.
            Command.Parameters.AddWithValue("@revenueitem", If(strRevItem, ""))
            Command.Parameters.AddWithValue("@descr", If(strDescr, ""))
            Command.CommandTimeout = 30
            Command.ExecuteNonQuery()
            ConnectionObject.Close()
        Catch ex As Exception
            'Pass the error on up to the caller
            Throw New Exception(ex.GetBaseException.ToString) 'This way we actually get the oringinal error message and stack trace
        End Try
    End Function

    ''' <summary>
    ''' Reads open member accounts with positive annual dues and a member status other than 'A'.
    ''' Each one becomes an inactive billing row with item number 306. All rows are written in a
    ''' single gateway call after the loop.
    ''' </summary>
    Public Overridable Sub Add_EVLEVIA_Billings()
        Dim dt As New DataTable
        Dim bt As New dsBilling.BillingDataTable
        Try
            Dim br As dsBilling.BillingRow
            Dim strDuesNotes, strStatusNotes As String

            ' An account counts as not cancelled when canc_date is blank or equals the fixed date
            ' written in the query.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mact.canc_date, mact.stat_notes, memb.id, memb.bill_name, mact.acctcode, mact.altaddr, mact.billadd_id, mact.no_bill, moat.descript, mact.ancr_date, mact.annualdues, mact.paid_asqm, mact.billmanual, mact.duesnotes, moat.gl_acct, moat.glaccural from mact left outer join moat on mact.acctcode = moat.acctcode left outer join memb on mact.id = memb.id where mact.annualdues > 0 and (isblank(mact.canc_date) or mact.canc_date = ctod('12/30/1899')) and memb.id > 0 and memb.status <> 'A' order by mact.acctcode"
            mobj_SourceDataAdapter.Fill(dt)
            mobj_SourceDataAdapter.Dispose()

            For Each sbarow As DataRow In dt.Rows

                ' ToString turns a DBNull code into an empty string, so null account codes are
                ' skipped along with blank ones.
                If sbarow("acctcode").ToString.Trim <> "" Then
                    br = bt.NewBillingRow
                    br.ProfileID = sbarow("id")
                    ' CDate throws on a null anchor date, which ends the whole run before
                    ' PopulateBillingTable is reached, so no rows from this pass are written.
                    br.AnchorMonth = CDate(sbarow("ancr_date")).Month
                    br.AnchorDay = 1
                    br.StartingYear = CDate(sbarow("ancr_date")).Year
                    br.RevenueItem = sbarow("acctcode")
                    br.ItemNum = 306
                    br.Quantity = 1.0
                    br.BillManually = CBool(sbarow("billmanual"))
                    br.InvoiceSeparately = True
                    br.Attention = mobj_ConversionGateway.IFNull(sbarow("bill_name"), "")
                    br.YearlyAmount = CDbl(sbarow("annualdues"))
                    ' For annual dues of 100: "S" gives 50 per cycle, "Q" gives 25, and "M" gives
                    ' 8.33, so twelve payments total 99.96. A blank or null code falls to Case
                    ' Else and bills the full 100 yearly.
                    Select Case sbarow("paid_asqm").ToString.Trim.ToUpper
                        Case "S"
                            br.BillingCycle = "Every 6 Months"
                            br.AmountPerCycle = Math.Round(br.YearlyAmount / 2.0, 2)
                        Case "Q"
                            br.BillingCycle = "Every 3 Months"
                            br.AmountPerCycle = Math.Round(br.YearlyAmount / 4.0, 2)
                        Case "M"
                            br.BillingCycle = "Every Month"
                            br.AmountPerCycle = Math.Round(br.YearlyAmount / 12.0, 2)
                        Case Else
                            br.BillingCycle = "Every 12 Months"
                            br.AmountPerCycle = br.YearlyAmount
                    End Select
                    ' The unit price equals the per-cycle amount because the quantity is 1.
                    br.UnitPrice = br.AmountPerCycle
                    br.DateCreated = DateTime.Now
                    br.DateChanged = DateTime.Now
                    br.ChangedBy = "cv:  added from EVLEVIA"
                    br.Descr = mobj_ConversionGateway.IFNull(sbarow("descript"), "").ToString.Trim
                    ' Every converted row is created inactive.
                    br.Inactive = True
                    strDuesNotes = mobj_ConversionGateway.IFNull(sbarow("duesnotes"), "").ToString.Trim
                    strStatusNotes = mobj_ConversionGateway.IFNull(sbarow("stat_notes"), "").ToString.Trim
                    ' When both notes are present they are joined with a newline; when neither is,
                    ' Notes is left unset.
                    If strDuesNotes.Length > 0 And strStatusNotes.Length > 0 Then
                        br.Notes = strDuesNotes & vbNewLine & strStatusNotes
                    ElseIf strDuesNotes.Length > 0 Then
                        br.Notes = strDuesNotes
                    ElseIf strStatusNotes.Length > 0 Then
                        br.Notes = strStatusNotes
                    End If
                    ' Logs each row before it is added, so a later failure still leaves a trail of
                    ' the rows that were processed.
                    mobj_Message.AddMessage("ProfileID " & br.ProfileID & " ItemNum " & br.ItemNum.ToString.Trim & " ItemName " & br.RevenueItem, StatusMessage.MessageType.Message)
                    bt.Rows.Add(br)
                End If
            Next

            ' Passes the whole in-memory table at once, after every source row has been read and
            ' converted.
            mobj_ConversionGateway.PopulateBillingTable(bt, False, False, Nothing)
            dt.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the name-to-number lookup from the destination's revenue items, using the item name's
    ''' text as the key and the raw itemnum value as the entry.
    ''' </summary>
    Private Sub Fill_mhst_RevenueItems()
        Try
            Dim dt As New DataTable
            Dim row As DataRow

            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select itemnum, itemname from revenueitems"
            mobj_DestinationDataAdapter.Fill(dt)
            ' The destination adapter is disposed after this single query.
            mobj_DestinationDataAdapter.Dispose()

            For Each row In dt.Rows
                mhst_RevenueItems.Add(row("itemname").ToString, row("itemnum"))
            Next

            dt.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

End Class
