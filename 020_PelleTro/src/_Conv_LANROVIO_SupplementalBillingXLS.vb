' Reads billing rows from an Excel worksheet over OLE DB, links each one to a destination profile
' and submits them all in one batch through the conversion gateway. Set both connection strings,
' call InitializeConversion, pass a StatusMessage through SetStatusMessage, then call
' RunConversion. For each sheet row, RunConversion first runs a parameterised lookup on the
' destination SQL Server connection to find the profile whose uc1 matches the org number. It then
' maps the address, item number, cycle and amounts. Item numbers come from the first letter of the
' item name, and voice-mail items are held to a yearly cycle.
Imports BraraLin
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class _Conv_LANROVIO_SupplementalBillingXLS
    Inherits System.ComponentModel.Component
    Dim mobj_ConversionGateway As Belbenix_Conversion
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    Dim mobj_SourceConnectionObject As OleDbConnection
    Dim mobj_SourceDataAdapter As OleDbDataAdapter
    Dim mobj_DestConnectionObject As SqlConnection
    ''' <summary>
    ''' Used for the per-row profile lookup; its one SelectCommand gets new text and parameters for
    ''' every sheet row.
    ''' </summary>
    Dim mobj_DestDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Raw sheet rows; Fill appends, so repeated runs on one instance read the sheet again on top
    ''' of the earlier rows.
    ''' </summary>
    Dim mobj_ST_Billing As New DataTable
    ''' <summary>
    ''' Typed billing rows submitted together once every sheet row is mapped.
    ''' </summary>
    Dim mobj_DT_Billing As New dsBilling.BillingDataTable

    ''' <summary>
    ''' Must be set through SetStatusMessage before RunConversion, which uses it unchecked.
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
    ''' Builds both connections, both adapters and the gateway from the current strings without
    ''' opening anything, so the properties must be set first.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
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

    Public Sub RunConversion()
        Try
            ' The OLE DB provider exposes a worksheet as [name$]; the filter drops rows with an
            ' empty org_number.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where org_number <> ''"


            mobj_SourceDataAdapter.Fill(mobj_ST_Billing)
            For Each row As DataRow In mobj_ST_Billing.Rows
                'get profileid
                Dim dt_BillingProfileID As DataTable
                dt_BillingProfileID = New DataTable
                ' Only profiles with orgind = 1 qualify; TOP 1 with ORDER BY takes the lowest
                ' profileid when several share the same uc1.
                mobj_DestDataAdapter.SelectCommand.CommandText = "select top 1 profileid from profile where orgind = 1 and uc1 = @uc1 order by profileid"
                ' The command object is shared across iterations, so the previous row's @uc1 must
                ' be removed before the new one is added.
                mobj_DestDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestDataAdapter.SelectCommand.Parameters.AddWithValue("@uc1", row.Item("org_number").ToString.Trim)
                ' Fill opens and closes the destination connection for each lookup, giving one
                ' round trip per sheet row.
                mobj_DestDataAdapter.Fill(dt_BillingProfileID)
                ' Stays 0 when no profile matches, so unmatched organisations are still converted,
                ' with ProfileID 0.
                Dim intProfileID As Integer = 0
                For Each profile As DataRow In dt_BillingProfileID.Rows
                    intProfileID = CInt(profile.Item("profileid"))
                Next

                Dim row_DT_Billing As dsBilling.BillingRow

                row_DT_Billing = mobj_DT_Billing.NewBillingRow
                ' Logs the row before mapping, so after an error the last message names the
                ' failing row.
                mobj_Message.AddMessage(row.Item("org_number").ToString.Trim + " - " + row.Item("itm_name").ToString.Trim, StatusMessage.MessageType.Message)

                row_DT_Billing.ProfileID = intProfileID
                row_DT_Billing.AnchorMonth = CDate(row.Item("mnextbill")).Month
                row_DT_Billing.Attention = ""
                row_DT_Billing.BTAddress1 = row.Item("org_billingaddress1").ToString.Trim
                row_DT_Billing.BTAddress2 = row.Item("org_billingaddress2").ToString.Trim
                row_DT_Billing.BTCity = row.Item("billingcity_name").ToString.Trim
                row_DT_Billing.BTState = row.Item("org_billingstate").ToString.Trim
                ' "12345-6789" gives BTZip "12345" and BTZipExt "6789", skipping index 5; six
                ' characters give no extension, and fewer than five leave both empty.
                If Len(row.Item("org_billingzip").ToString.Trim()) >= 5 Then
                    row_DT_Billing.BTZip = row.Item("org_billingzip").ToString.Trim.Substring(0, 5)
                    If Len(row.Item("org_billingzip").ToString.Trim()) > 6 Then
                        row_DT_Billing.BTZipExt = row.Item("org_billingzip").ToString.Trim.Substring(6)
                    Else
                        row_DT_Billing.BTZipExt = ""
                    End If
                Else
                    row_DT_Billing.BTZip = ""
                    row_DT_Billing.BTZipExt = ""
                End If

                row_DT_Billing.AnchorDay = 1
                row_DT_Billing.StartingYear = CDate(row.Item("mnextbill")).Year


                row_DT_Billing.RevenueItem = CStr(row.Item("itm_name"))
                Select Case row.Item("itm_name").ToString.Substring(0, 1).ToUpper
                    Case "P" ' 535 ***********YP
                        row_DT_Billing.ItemNum = 535
                    Case "V" '868 ***************VOICE MAIL)
                        row_DT_Billing.ItemNum = 868
                        ' Items numbered 868 are billed yearly at the full bil_rate whatever
                        ' org_cycle says; the 868 check below keeps the cycle switch from
                        ' overwriting this.
                        row_DT_Billing.BillingCycle = "Every 12 Months"
                        row_DT_Billing.AmountPerCycle = CDbl(row.Item("bil_rate"))
                    Case "I"
                        row_DT_Billing.ItemNum = 3730
                    Case "A" '756 ********************ADD'L LOC RC
                        row_DT_Billing.ItemNum = 756
                    Case Else
                        row_DT_Billing.ItemNum = 0
                End Select
                row_DT_Billing.Quantity = 1.0
                ' All other items split bil_rate over org_cycle and round to cents. For 60,
                ' QUARTERLY gives 15 and MONTHLY gives 5. A blank or unknown cycle is billed
                ' yearly.
                If row_DT_Billing.ItemNum <> 868 Then
                    Select Case row.Item("org_cycle").ToString.Trim.ToUpper
                        Case "SEMI-ANNUAL"
                            row_DT_Billing.BillingCycle = "Every 6 Months"
                            ' Val turns non-numeric text into 0, while CDbl in the yearly branch
                            ' and in YearlyAmount throws on it.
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
                End If
                ' UnitPrice equals the per-cycle amount because Quantity is fixed at 1.
                row_DT_Billing.UnitPrice = row_DT_Billing.AmountPerCycle
                row_DT_Billing.YearlyAmount = CDbl(row.Item("bil_rate"))
                row_DT_Billing.DateCreated = Date.Now
                row_DT_Billing.DateChanged = Date.Now
                row_DT_Billing.ChangedBy = "convadmin"
                ' Descr copies RevenueItem, which holds itm_name untrimmed.
                row_DT_Billing.Descr = row_DT_Billing.RevenueItem
                row_DT_Billing.Inactive = False
                mobj_DT_Billing.Rows.Add(row_DT_Billing)
            Next

            ' The gateway is skipped when no rows were built; completion is still logged.
            If mobj_DT_Billing.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateBillingTable(mobj_DT_Billing, True, False, Nothing)
            End If
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch Ex As Exception
            ' Rethrows as a plain Exception carrying the innermost exception's full text.
            Throw New Exception(Ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Gives RetVal for DBNull and the original value otherwise, including Nothing.
    ''' </summary>
    Private Function IfNull(ByVal Passvalue As Object, ByVal RetVal As Object) As Object
        If IsDBNull(Passvalue) = True Then
            Return RetVal
        Else
            Return Passvalue
        End If
    End Function
End Class
