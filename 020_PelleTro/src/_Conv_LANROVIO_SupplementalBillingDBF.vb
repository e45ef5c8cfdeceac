' Reads a billing table over OLE DB, turns each row into a typed billing row and hands all of them
' to the conversion gateway in one batch. Callers set both connection strings, then call
' InitializeConversion to build the connection, adapter and gateway objects from those strings.
' They pass a StatusMessage through SetStatusMessage and then call RunConversion. RunConversion
' reads the source, logs one line per row, maps the address, item and cycle fields, and submits
' the table. The source and destination tables are fields, so they keep their rows between runs on
' the same instance.
Imports BraraLin
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class _Conv_LANROVIO_SupplementalBillingDBF
    Inherits System.ComponentModel.Component
    Dim mobj_ConversionGateway As Belbenix_Conversion
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    Dim mobj_SourceConnectionObject As OleDbConnection
    Dim mobj_SourceDataAdapter As OleDbDataAdapter
    Dim mobj_DestConnectionObject As SqlConnection
    Dim mobj_DestDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Receives the raw source rows; Fill appends to it, so a second RunConversion on one instance
    ''' reads the rows again on top of the first ones.
    ''' </summary>
    Dim mobj_ST_Billing As New DataTable
    ''' <summary>
    ''' Typed billing rows built by RunConversion and passed to the gateway in a single call.
    ''' </summary>
    Dim mobj_DT_Billing As New dsBilling.BillingDataTable

    ''' <summary>
    ''' Log sink supplied through SetStatusMessage; RunConversion uses it with no Nothing check, so
    ''' it must be set first.
    ''' </summary>
    Dim mobj_Message As StatusMessage

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    ''' <summary>
    ''' Builds every object from the connection strings as they are at call time, so both properties
    ''' must be set before this call; no connection is opened here.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Timeout in seconds for the source query, which reads the whole filtered table in one
            ' Fill.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_DestConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestDataAdapter = New SqlDataAdapter
            mobj_DestDataAdapter.SelectCommand = New SqlCommand
            mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
            mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch eEX As Exception
            Throw eEX
        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Needs InitializeConversion and SetStatusMessage to have run; an error before the gateway
    ''' call means nothing is submitted.
    ''' </summary>
    Public Sub RunConversion()
        Try
            ' Ids are numbered from 1 on each run, one per converted row in read order.
            Dim intBillingID As Integer = 1

            ' The cast keeps only rows whose org_number reads as a positive integer; the same text
            ' goes through CInt again for STZip below.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from billing where cast(org_number as int) > 0 "


            ' Fill opens and closes the source connection itself, so no explicit Open is needed.
            mobj_SourceDataAdapter.Fill(mobj_ST_Billing)
            For Each row As DataRow In mobj_ST_Billing.Rows
                Dim row_DT_Billing As dsBilling.BillingRow

                row_DT_Billing = mobj_DT_Billing.NewBillingRow
                ' One progress line per row, such as "1024 - Membership", written before mapping,
                ' so after a mapping error the last message names the failing row.
                mobj_Message.AddMessage(row.Item("org_number").ToString.Trim + " - " + row.Item("itm_name").ToString.Trim, StatusMessage.MessageType.Message)
                row_DT_Billing.BillingID = intBillingID
                row_DT_Billing.ProfileID = 0
                ' AnchorMonth and StartingYear both come from mnextbill; a DBNull or non-date
                ' value makes CDate throw and stops the run.
                row_DT_Billing.AnchorMonth = CDate(row.Item("mnextbill")).Month
                row_DT_Billing.Attention = row.Item("con_fname").ToString.Trim + " " + row.Item("con_lname").ToString.Trim
                row_DT_Billing.BTAddress1 = row.Item("org_baddr1").ToString.Trim
                row_DT_Billing.BTAddress2 = row.Item("org_baddr2").ToString.Trim
                row_DT_Billing.BTCity = row.Item("org_bcity").ToString.Trim
                row_DT_Billing.BTState = row.Item("org_bstate").ToString.Trim
                ' Splits a ZIP+4 value: "12345-6789" gives BTZip "12345" and BTZipExt "6789",
                ' skipping the character at index 5; a six-character value gets no extension, and
                ' fewer than five characters leaves both empty.
                If Len(row.Item("org_bzip").ToString.Trim()) >= 5 Then
                    row_DT_Billing.BTZip = row.Item("org_bzip").ToString.Trim.Substring(0, 5)
                    If Len(row.Item("org_bzip").ToString.Trim()) > 6 Then
                        row_DT_Billing.BTZipExt = row.Item("org_bzip").ToString.Trim.Substring(6)
                    Else
                        row_DT_Billing.BTZipExt = ""
                    End If
                Else
                    row_DT_Billing.BTZip = ""
                    row_DT_Billing.BTZipExt = ""
                End If
                ' Round-trips org_number through an integer, so "00042" is stored as "42".
                row_DT_Billing.STZip = CStr(CInt(row.Item("org_number").ToString.Trim()))

                row_DT_Billing.AnchorDay = 1
                row_DT_Billing.StartingYear = CDate(row.Item("mnextbill")).Year
                row_DT_Billing.RevenueItem = CStr(row.Item("itm_name"))
                ' Only the first letter of itm_name picks the item: names starting with M get 240
                ' and all others get 244. An empty name makes Substring throw.
                Select Case row.Item("itm_name").ToString.Substring(0, 1).ToUpper
                    Case "M"
                        row_DT_Billing.ItemNum = 240
                    Case Else
                        row_DT_Billing.ItemNum = 244
                End Select
                row_DT_Billing.Quantity = 1.0
                ' bil_rate is the yearly amount split over the cycles and rounded to cents. For
                ' 100, SEMI-ANNUAL gives 50, QUARTERLY gives 25 and MONTHLY gives 100/12 = 8.333,
                ' stored as 8.33. Blank or unknown cycles fall to the yearly branch.
                Select Case row.Item("org_cycle").ToString.Trim.ToUpper
                    Case "SEMI-ANNUAL"
                        row_DT_Billing.BillingCycle = "Every 6 Months"
                        ' Val reads only the leading numeric part, so text such as "abc" yields 0
                        ' here, while CDbl in the yearly branch and in YearlyAmount throws on it.
                        row_DT_Billing.AmountPerCycle = Math.Round((Val(row.Item("bil_rate").ToString.Trim) / 2.0), 2)
                    Case "QUARTERLY"
                        row_DT_Billing.BillingCycle = "Every 3 Months"
                        row_DT_Billing.AmountPerCycle = Math.Round((Val(row.Item("bil_rate").ToString.Trim) / 4.0), 2)
                    Case "MONTHLY"
                        row_DT_Billing.BillingCycle = "Every Month"
                        row_DT_Billing.AmountPerCycle = Math.Round((Val(row.Item("bil_rate").ToString.Trim) / 12.0), 2)
                    Case Else
                        row_DT_Billing.BillingCycle = "Every 12 Months"
                        row_DT_Billing.AmountPerCycle = CDbl(row.Item("bil_rate"))
                End Select
                ' UnitPrice equals the per-cycle amount because Quantity is fixed at 1.
                row_DT_Billing.UnitPrice = row_DT_Billing.AmountPerCycle
                row_DT_Billing.YearlyAmount = CDbl(row.Item("bil_rate"))
                row_DT_Billing.DateCreated = Date.Now
                row_DT_Billing.DateChanged = Date.Now
                row_DT_Billing.ChangedBy = "convadmin"
                row_DT_Billing.Descr = CStr(row.Item("itm_name"))
                ' NewBillingRow only creates a detached row with the table's schema; Add is what
                ' puts it in the batch.
                mobj_DT_Billing.Rows.Add(row_DT_Billing)

                intBillingID = intBillingID + 1
            Next

            ' The gateway is called only when at least one row was built; an empty source still
            ' logs completion.
            If mobj_DT_Billing.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateBillingTable(mobj_DT_Billing, True, False, Nothing)
            End If
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch Ex As Exception
            ' Callers get a plain Exception whose message is the innermost exception's full text,
            ' stack trace included.
            Throw New Exception(Ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns RetVal when Passvalue is DBNull and Passvalue otherwise; Nothing is not DBNull, so
    ''' it is returned as is.
    ''' </summary>
    Private Function IfNull(ByVal Passvalue As Object, ByVal RetVal As Object) As Object
        If IsDBNull(Passvalue) = True Then
            Return RetVal
        Else
            Return Passvalue
        End If
    End Function
End Class
