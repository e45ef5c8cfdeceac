' Holds the fields of one pledge and writes them to the Pledge table. It can also turn a stored
' pledge into a single IG_Billing record. String properties keep SQL-ready quoted literals, and
' numbers are written with ToString under the en-US culture set in InitializeComponent, so
' decimals use a point. InsertPledge fills PledgeID from the new identity value, and UpdatePledge
' and DeletePledge use PledgeID as their key. CreateBillingRecordsForPledge first calls
' BillingRecordsAlreadyCreated, then reads the Pledge row and the revenue item name before filling
' and inserting the billing object. Results come back as message strings, except that
' BillingRecordsAlreadyCreated rethrows.
Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_Pledge
    Inherits System.ComponentModel.Component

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

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    ''' <summary>
    ''' InsertPledge treats the value 0 as not set for the campaign, profile and item fields.
    ''' </summary>
    Private mint_PledgeID As Integer = 0
    Private mint_PledgeCampaignID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Each string setter wraps the value in single quotes and doubles inner quotes, so Notes set
    ''' to it's is stored as 'it''s' and embedded as is.
    ''' </summary>
    Private mstr_StartDate As String = "''"
    Private mstr_EndDate As String = "''"
    Private mstr_PledgeLevel As String = "''"
    Private mint_AssignedTo As Integer = 0
    ''' <summary>
    ''' This is written with ToString, so under the en-US culture set at construction, 1500.5
    ''' appears in the SQL as 1500.5.
    ''' </summary>
    Private mdec_PledgeTotal As Decimal = 0.0
    Private mdec_PledgeYears As Decimal = 0.0
    Private mstr_Notes As String = "''"
    Private mint_ItemNum As Integer = 0
    Private mstr_BillingCycle As String = "''"
    Private mstr_Custom1 As String = "''"
    Private mstr_Custom2 As String = "''"
    Private mstr_Custom3 As String = "''"
    Private mstr_Custom4 As String = "''"
    Private mstr_Custom5 As String = "''"

    ''' <summary>
    ''' InsertPledge sets this from the identity of the inserted row, and UpdatePledge and
    ''' DeletePledge use it to find the row.
    ''' </summary>
    Public Property PledgeID() As Integer
        Get
            Return mint_PledgeID
        End Get
        Set(ByVal Value As Integer)
            mint_PledgeID = Value
        End Set
    End Property
    Public Property PledgeCampaignID() As Integer
        Get
            Return mint_PledgeCampaignID
        End Get
        Set(ByVal Value As Integer)
            mint_PledgeCampaignID = Value
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    ''' <summary>
    ''' The date is kept as quoted text, so the database does the conversion;
    ''' CreateBillingRecordsForPledge later reads it back with CDate.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal Value As String)
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal Value As String)
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PledgeLevel() As String
        Get
            Return mstr_PledgeLevel
        End Get
        Set(ByVal Value As String)
            mstr_PledgeLevel = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            mint_AssignedTo = Value
        End Set
    End Property
    Public Property PledgeTotal() As Decimal
        Get
            Return mdec_PledgeTotal
        End Get
        Set(ByVal Value As Decimal)
            mdec_PledgeTotal = Value
        End Set
    End Property
    Public Property PledgeYears() As Decimal
        Get
            Return mdec_PledgeYears
        End Get
        Set(ByVal Value As Decimal)
            mdec_PledgeYears = Value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_ItemNum = Value
        End Set
    End Property
    Public Property BillingCycle() As String
        Get
            Return mstr_BillingCycle
        End Get
        Set(ByVal Value As String)
            mstr_BillingCycle = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Custom1() As String
        Get
            Return mstr_Custom1
        End Get
        Set(ByVal Value As String)
            mstr_Custom1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom2() As String
        Get
            Return mstr_Custom2
        End Get
        Set(ByVal Value As String)
            mstr_Custom2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom3() As String
        Get
            Return mstr_Custom3
        End Get
        Set(ByVal Value As String)
            mstr_Custom3 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom4() As String
        Get
            Return mstr_Custom4
        End Get
        Set(ByVal Value As String)
            mstr_Custom4 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Custom5() As String
        Get
            Return mstr_Custom5
        End Get
        Set(ByVal Value As String)
            mstr_Custom5 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Checks campaign, profile and item in that order and returns the first one missing. PledgeID
    ''' is left out of the column list because the new ID is read back afterwards.
    ''' </summary>
    Public Function InsertPledge() As String
        Try
            If Me.mint_PledgeCampaignID = 0 Then
                Return "Pledge Campaign ID must be set"
            End If
            If Me.mint_ProfileID = 0 Then
                Return "Profile ID must be set"
            End If
            If Me.mint_ItemNum = 0 Then
                Return "Revenue Item Number must be set"
            End If
            Me.SqlCommand1.CommandText = "Insert Into Pledge(PledgeCampaignID, ProfileID, StartDate, EndDate, PledgeLevel, AssignedTo, PledgeTotal, PledgeYears, Notes, ItemNum, BillingCycle, Custom1, Custom2, Custom3, Custom4, Custom5)" & _
                                        "VALUES(" & Me.mint_PledgeCampaignID.ToString() & ", " & _
                                        Me.mint_ProfileID.ToString() & ", " & _
                                        Me.mstr_StartDate & ", " & _
                                        Me.mstr_EndDate & ", " & _
                                        Me.mstr_PledgeLevel & ", " & _
                                        Me.mint_AssignedTo.ToString() & ", " & _
                                        Me.mdec_PledgeTotal.ToString() & ", " & _
                                        Me.mdec_PledgeYears.ToString() & ", " & _
                                        Me.mstr_Notes & ", " & _
                                        Me.mint_ItemNum.ToString() & ", " & _
                                        Me.mstr_BillingCycle & ", " & _
                                        Me.mstr_Custom1 & ", " & _
                                        Me.mstr_Custom2 & ", " & _
                                        Me.mstr_Custom3 & ", " & _
                                        Me.mstr_Custom4 & ", " & _
                                        Me.mstr_Custom5 & ")"
            ' There is no pre-close here, so a connection that is already open makes Open throw,
            ' and its message is returned.
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            ' This runs on the same open connection before Close, because @@Identity gives the
            ' last identity value created in that connection's session.
            Me.SqlCommand1.CommandText = "Select @@Identity"
            ' Later calls to UpdatePledge or DeletePledge act on the new row through this value.
            Me.mint_PledgeID = CInt(Me.SqlCommand1.ExecuteScalar())
            ' The explicit Close means the Finally check finds the connection closed and does
            ' nothing on success.
            Me.SqlConnection1.Close()
            Return "Pledge Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Performs no validation and rewrites every column of the row whose PledgeID equals the field,
    ''' PledgeID included, which assigns it its own value.
    ''' </summary>
    Public Function UpdatePledge() As String
        Try
            Me.SqlCommand1.CommandText = "Update Pledge Set " & _
                                        "PledgeID = " & Me.mint_PledgeID.ToString() & " , " & _
                                        "PledgeCampaignID = " & Me.mint_PledgeCampaignID.ToString() & " , " & _
                                        "ProfileID = " & Me.mint_ProfileID.ToString() & " , " & _
                                        "StartDate = " & Me.mstr_StartDate & " , " & _
                                        "EndDate = " & Me.mstr_EndDate & " , " & _
                                        "PledgeLevel = " & Me.mstr_PledgeLevel & " , " & _
                                        "AssignedTo = " & Me.mint_AssignedTo.ToString() & " , " & _
                                        "PledgeTotal = " & Me.mdec_PledgeTotal.ToString() & " , " & _
                                        "PledgeYears = " & Me.mdec_PledgeYears.ToString() & " , " & _
                                        "Notes = " & Me.mstr_Notes & " , " & _
                                        "ItemNum = " & Me.mint_ItemNum.ToString() & " , " & _
                                        "BillingCycle = " & Me.mstr_BillingCycle & " , " & _
                                        "Custom1 = " & Me.mstr_Custom1 & " , " & _
                                        "Custom2 = " & Me.mstr_Custom2 & " , " & _
                                        "Custom3 = " & Me.mstr_Custom3 & " , " & _
                                        "Custom4 = " & Me.mstr_Custom4 & " , " & _
                                        "Custom5 = " & Me.mstr_Custom5 & " Where PledgeID = " & Me.mint_PledgeID.ToString()
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
            Return "Pledge Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function
    Public Function DeletePledge() As String
        Try
            ' The Integer is converted to text by the & operator, so a PledgeID of 42 gives Where
            ' PledgeID = 42.
            Me.SqlCommand1.CommandText = "Delete From Pledge Where PledgeID = " & Me.mint_PledgeID
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
            Return "Pledge Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts Billing rows that carry the given PledgeID, which is the parameter and not the field.
    ''' Any count above zero yields True.
    ''' </summary>
    Public Function BillingRecordsAlreadyCreated(ByVal PledgeID As Integer) As Boolean
        Try
            Dim bln_Exists As Boolean = False
            Dim int_Count As Integer = 0
            Me.SqlConnection1.Open()
            'See if these record already exist in the billing table
            Me.SqlCommand1.CommandText = "Select Count(BillingID) from Billing Where Billing.PledgeID = " & PledgeID.ToString()
            int_Count = CInt(Me.SqlCommand1.ExecuteScalar())
            Me.SqlConnection1.Close()
            If int_Count > 0 Then
                bln_Exists = True
            Else
                bln_Exists = False
            End If
            Return bln_Exists
        Catch ex As Exception
            ' This method rethrows instead of returning text; CreateBillingRecordsForPledge
            ' catches it and returns the message.
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function


    ''' <summary>
    ''' Works from the PledgeID argument rather than the PledgeID property. If billing already
    ''' exists, it shows a message box and exits, so the function returns Nothing instead of a
    ''' message.
    ''' </summary>
    Public Function CreateBillingRecordsForPledge(ByVal PledgeID As Integer) As String
        Try
            'First check to make sure it has not already been done.
            If BillingRecordsAlreadyCreated(PledgeID) Then
                MessageBox.Show("A billing record for this pledge has already been created.  No new billing records were created.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            ' These defaults survive only if the read loop finds no row. ItemID then stays 0, so
            ' the item lookup can return Nothing, its ToString throws, and that exception's
            ' message is returned.
            Dim dec_AmountPerCycle As Decimal = 0.0
            Dim dec_YearlyAmount As Decimal = 0.0
            Dim int_AnchorMonth As Integer = 1
            Dim int_StartingYear As Integer = Date.Today.Year
            Dim dec_BasePrice As Decimal = 0.0
            Dim str_BillingCycle As String = "Every 12 Months"
            Dim str_ChangedBy As String = WC_ApplicationManager.ApplicationInstance.WC_Username
            Dim str_DateChanged As String = Date.Now.ToString()
            Dim dat_DateCreated As String = Date.Now.ToString()
            Dim dec_FlatFee As Decimal = 0.0
            Dim str_Notes As String = ""
            Dim int_BillingProfileID As Integer = 0
            Dim dec_Quantity As Decimal = 0.0
            Dim str_RevenueItem As String = ""
            Dim dec_UnitPrice As Decimal = 0.0
            Dim int_SalespersonID As Integer = 0
            Dim str_Description As String = ""
            Dim str_Options As String = ""
            Dim int_Taxable As Integer = 0
            Dim int_InvoiceSeparately As Integer = 0
            Dim int_ItemID As Integer = 0
            Dim int_BillManually As Integer = 0
            Dim int_BillingDay As Integer = 1
            Dim int_Inactive As Integer = 0
            Dim dat_DateInactive As String = Date.Today.ToString()
            Dim int_Expires As Integer = 0
            Dim dat_DateExpires As String = Date.Today.ToString()
            Dim str_Attention As String = ""
            Dim str_Contract As String = ""

            Me.SqlCommand1.CommandText = "Select * From Pledge Where PledgeID = " & PledgeID.ToString()
            Me.SqlConnection1.Open()
            Dim oRd As SqlDataReader = Me.SqlCommand1.ExecuteReader()
            ' The query is keyed on PledgeID; if it yields several rows, the values of the last
            ' row are the ones kept.
            While oRd.Read()
                ' The yearly amount is the total spread over the years. For example, PledgeTotal
                ' 1000 over PledgeYears 3 gives 333.33, and PledgeYears 0 throws
                ' DivideByZeroException, whose message is returned. Decimal.Round defaults to
                ' rounding halves to even.
                dec_YearlyAmount = Decimal.Round(CDec(oRd("PledgeTotal")) / CDec(oRd("PledgeYears")), 2)
                str_BillingCycle = oRd("BillingCycle").ToString()
                ' Divides the yearly amount by the number of cycles per year. For example, 333.33
                ' every 3 months gives 333.33 / 4 = 83.3325, rounded to 83.33. Unrecognised cycle
                ' text is billed once a year, like Every 12 Months.
                Select Case str_BillingCycle
                    Case "Every 12 Months"
                        dec_AmountPerCycle = Decimal.Round(dec_YearlyAmount, 2)
                    Case "Every 6 Months"
                        dec_AmountPerCycle = Decimal.Round(dec_YearlyAmount / 2, 2)
                    Case "Every 3 Months"
                        dec_AmountPerCycle = Decimal.Round(dec_YearlyAmount / 4, 2)
                    Case "Every Month"
                        dec_AmountPerCycle = Decimal.Round(dec_YearlyAmount / 12, 2)
                    Case Else
                        dec_AmountPerCycle = Decimal.Round(dec_YearlyAmount, 2)
                End Select
                ' Anchor month, year and billing day all come from StartDate, so a start in month
                ' 3 on day 15 gives AnchorMonth 3 and AnchorDay 15.
                int_AnchorMonth = CDate(oRd("StartDate")).Month
                int_StartingYear = CDate(oRd("StartDate")).Year
                dec_BasePrice = 0.0
                str_ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                str_DateChanged = Date.Now.ToString()
                dat_DateCreated = Date.Now.ToString()
                dec_FlatFee = 0.0
                str_Notes = oRd("Notes").ToString()
                int_BillingProfileID = CInt(oRd("ProfileID"))
                dec_Quantity = 1
                str_RevenueItem = ""
                ' A quantity of 1 at the per-cycle amount makes each cycle bill exactly
                ' dec_AmountPerCycle.
                dec_UnitPrice = dec_AmountPerCycle
                int_SalespersonID = CInt(oRd("AssignedTo"))
                str_Description = ""
                str_Options = ""
                int_Taxable = 0
                int_InvoiceSeparately = 0
                int_ItemID = CInt(oRd("ItemNum"))
                int_BillManually = 0
                int_BillingDay = CDate(oRd("StartDate")).Day
                int_Inactive = 0
                dat_DateInactive = Date.Today.ToString()
                int_Expires = 1
                ' The billing expires the day after EndDate, written as a short date in the en-US
                ' culture set at construction.
                dat_DateExpires = CDate(oRd("EndDate")).AddDays(1).ToShortDateString()
                str_Attention = ""
                str_Contract = ""
            End While
            ' The reader is closed before SqlCommand1 runs again, because a connection allows only
            ' one open data reader at a time.
            oRd.Close()
            Me.SqlConnection1.Close()
            'Get the revenue item description
            Me.SqlCommand1.CommandText = "Select top 1 ItemName From RevenueItems Where ItemNum = " & int_ItemID.ToString()
            Me.SqlConnection1.Open()
            str_RevenueItem = Me.SqlCommand1.ExecuteScalar().ToString()
            Me.SqlConnection1.Close()


            ' Every field of the billing object is copied from the locals read above. The revenue
            ' item name is used for both RevenueItem and Descr, and CommunicateWithProfileID is
            ' fixed at 0.
            Dim oBilling As New IG_Billing
            oBilling.AmountPerCycle = dec_AmountPerCycle
            oBilling.YearlyAmount = dec_YearlyAmount
            oBilling.AnchorMonth = int_AnchorMonth
            oBilling.StartingYear = int_StartingYear
            oBilling.BasePrice = dec_BasePrice
            oBilling.BillingCycle = str_BillingCycle
            oBilling.ChangedBy = str_ChangedBy
            oBilling.DateChanged = str_DateChanged
            oBilling.DateCreated = dat_DateCreated
            oBilling.FlatFee = dec_FlatFee
            oBilling.Notes = str_Notes
            oBilling.ProfileID = int_BillingProfileID
            oBilling.Quantity = dec_Quantity
            oBilling.RevenueItem = str_RevenueItem
            oBilling.UnitPrice = dec_UnitPrice
            oBilling.SoldBy = int_SalespersonID
            oBilling.Descr = str_RevenueItem
            oBilling.Options = str_Options
            oBilling.Taxable = int_Taxable
            oBilling.InvoiceSeparately = int_InvoiceSeparately
            oBilling.ItemNum = int_ItemID
            oBilling.BillManually = int_BillManually
            oBilling.AnchorDay = int_BillingDay
            oBilling.Inactive = int_Inactive
            oBilling.DateInactive = dat_DateInactive
            oBilling.DateExpires = dat_DateExpires
            oBilling.Expires = int_Expires
            oBilling.Attention = str_Attention
            oBilling.CommunicateWithProfileID = 0
            oBilling.Contract = str_Contract
            oBilling.PledgeID = PledgeID
            'Insert billing record
            oBilling.InsertBilling(Nothing, Nothing)
            ' The return value of InsertBilling is not examined; this message is returned whenever
            ' that call does not throw.
            Return "Billing Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            ' Closes the connection if an exception left it open, for example one thrown while the
            ' reader was in use.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function

End Class
