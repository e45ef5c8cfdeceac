' Reads invoice line items from the source database whose service periods look like year-long
' spans that do not start on the first of a month, and works out a realigned period for each. The
' realigned period starts on the first of the start month and ends on the last day of the month
' before the end month. Callers set both connection strings, call InitializeConversion, pass a
' StatusMessage through SetStatusMessage, then call RunConversion. RunConversion runs
' MembeeInvoices, which only logs the proposed periods. OtherInvoices repeats the same realignment
' and also writes each result to the destination database.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports WelviNo
Imports BraraLin
Public Class _Conv_ServicePeriodUpdates
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first, then registers this component with the container
    ''' so the container disposes it along with its other members.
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
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string, and used by both
    ''' invoice methods to screen rows through IFNull.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As SqlConnection
    Private mobj_SourceDataAdapter As SqlDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' Both invoice methods fill this field, and nothing here clears it, so each Fill adds rows to
    ''' any already present.
    ''' </summary>
    Private mobj_SourceTable_Updates As New DataTable
    Private mobj_SourceTable_Profile As New DataTable
    Private mobj_SourceTable_Relations As New DataTable
    ''' <summary>
    ''' Must be supplied through SetStatusMessage before RunConversion, because every progress line
    ''' goes through AddMessage on it.
    ''' </summary>
    Private mobj_Message As StatusMessage

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Run this after setting both connection strings, because each SqlConnection reads its string
    ''' only when it is constructed. Nothing is opened here: Fill opens the closed source connection
    ''' itself and then closes it again.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            mobj_SourceConnectionObject = New SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' The completion line is posted only if MembeeInvoices returns without throwing.
    ''' </summary>
    Public Sub RunConversion()

        MembeeInvoices()

        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

    End Sub
    Private Sub MembeeInvoices()

        Dim dr_Row As DataRow

        Try

            ' Picks line items stamped by the earlier conversion whose period ends after now,
            ' spans more than 363 days, has different start and end dates and does not begin on
            ' day 1. Each item's latest billing row (highest billingid) for the same profile and
            ' item must also have an anchormonth above zero. That subquery is repeated in the
            ' select list, so anchormonth comes back as a column, or 0 when there is no billing
            ' row.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select invoicelineitem.invoicenum, profileid, itemnum, descr, serviceperiod_startperiod, serviceperiod_endperiod, invoicelineitem.changedby, lineitemid, isnull((select top 1 anchormonth from billing where profileid = invoice.profileid and itemnum = invoicelineitem.itemnum order by billingid desc),0) as anchormonth from invoicelineitem inner join invoice on invoicelineitem.invoicenum = invoice.invoicenum where(serviceperiod_endperiod > getdate()) and isnull((select top 1 anchormonth from billing where profileid = invoice.profileid and itemnum = invoicelineitem.itemnum order by billingid desc),0) > 0 and serviceperiod_startperiod <> serviceperiod_endperiod and day(serviceperiod_startperiod) <> 1 and invoicelineitem.changedby like '%wc conversion%' and serviceperiod_endperiod - serviceperiod_startperiod > 363"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Updates)

            Dim int_Count As Integer = 0


            For Each dr_Row In mobj_SourceTable_Updates.Rows

                ' A row is counted and logged only when IFNull of lineitemid yields a value above
                ' zero.
                If mobj_ConversionGateway.IFNull(dr_Row("lineitemid"), 0) > 0 Then


                    Dim string_NewStartPeriod As String = ""
                    Dim string_NewEndPeriod As String = ""
                    Dim string_EndPeriod As String = ""

                    int_Count = int_Count + 1


                    ' Example: a start of 3/15/2023 becomes "3/1/2023", and an end of 3/14/2024
                    ' becomes the anchor "3/1/2024".
                    string_NewStartPeriod = CDate(dr_Row("serviceperiod_startperiod")).Month.ToString & "/1/" & CDate(dr_Row("serviceperiod_startperiod")).Year.ToString
                    string_EndPeriod = CDate(dr_Row("serviceperiod_endperiod")).Month.ToString & "/1/" & CDate(dr_Row("serviceperiod_endperiod")).Year.ToString

                    ' Subtracting one day from the first of the end month gives the last day of
                    ' the previous month, so "3/1/2024" becomes 2/29/2024 and leap years fall out
                    ' of the date arithmetic. CDate reads the text under the current culture, so
                    ' the first number is taken as the month only where that culture is
                    ' month-first.
                    Dim date_end As Date = DateAdd(DateInterval.Day, -1, CDate(string_EndPeriod))

                    string_NewEndPeriod = date_end.ToString

                    ' Logs the original dates and then the proposed ones; this method writes no
                    ' data.
                    mobj_Message.AddMessage("ProfileID " & dr_Row("profileid") & " invnum " & dr_Row("invoicenum") & " " & dr_Row("serviceperiod_startperiod") & " " & dr_Row("serviceperiod_endperiod"), StatusMessage.MessageType.Message)
                    mobj_Message.AddMessage("new start: " & string_NewStartPeriod & " new end: " & string_NewEndPeriod, StatusMessage.MessageType.Message)
                    mobj_Message.AddMessage("----------------------------------------------------------------------------------------------------------", StatusMessage.MessageType.Message)

                End If

            Next

            mobj_Message.AddMessage("Record Count:  " & int_Count.ToString, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Callers receive a plain Exception whose message is the innermost exception's full
            ' text, including its type and stack.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same selection loop and date realignment as MembeeInvoices, but also updates each
    ''' qualifying line item in the destination database.
    ''' </summary>
    Private Sub OtherInvoices()

        Dim dr_Row As DataRow

        Try

            mobj_SourceDataAdapter.SelectCommand.CommandText = ""
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Updates)

            Dim int_Count As Integer = 0


            For Each dr_Row In mobj_SourceTable_Updates.Rows

                If mobj_ConversionGateway.IFNull(dr_Row("lineitemid"), 0) > 0 Then


                    Dim string_NewStartPeriod As String = ""
                    Dim string_NewEndPeriod As String = ""
                    Dim string_EndPeriod As String = ""

                    int_Count = int_Count + 1


                    string_NewStartPeriod = CDate(dr_Row("serviceperiod_startperiod")).Month.ToString & "/1/" & CDate(dr_Row("serviceperiod_startperiod")).Year.ToString
                    string_EndPeriod = CDate(dr_Row("serviceperiod_endperiod")).Month.ToString & "/1/" & CDate(dr_Row("serviceperiod_endperiod")).Year.ToString

                    Dim date_end As Date = DateAdd(DateInterval.Day, -1, CDate(string_EndPeriod))

                    string_NewEndPeriod = date_end.ToString

                    mobj_Message.AddMessage("ProfileID " & dr_Row("profileid") & " invnum " & dr_Row("invoicenum") & " " & dr_Row("serviceperiod_startperiod") & " " & dr_Row("serviceperiod_endperiod"), StatusMessage.MessageType.Message)
                    mobj_Message.AddMessage("new start: " & string_NewStartPeriod & " new end: " & string_NewEndPeriod, StatusMessage.MessageType.Message)
                    mobj_Message.AddMessage("----------------------------------------------------------------------------------------------------------", StatusMessage.MessageType.Message)

                    ' Each row opens its own connection around a single update and closes it
                    ' afterwards.
                    Dim objConnection_atd As New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
                    objConnection_atd.Open()

                    Dim objCommand_atd As New SqlClient.SqlCommand()
                    objCommand_atd.Connection = objConnection_atd
                    ' The new dates are sent as text and changedby is stamped 'wlcadmin update'.
                    ' The end date comes from Date.ToString, so its format follows the current
                    ' culture.
                    objCommand_atd.CommandText = "update invoicelineitem set serviceperiod_startperiod = @startperiod, serviceperiod_endperiod = @endperiod, changedby = 'wlcadmin update' where lineitemid = @lineitemid"
                    objCommand_atd.Parameters.AddWithValue("@startperiod", string_NewStartPeriod)
                    objCommand_atd.Parameters.AddWithValue("@endperiod", string_NewEndPeriod)
                    objCommand_atd.Parameters.AddWithValue("@lineitemid", dr_Row("lineitemid"))
                    objCommand_atd.CommandTimeout = 30
                    objCommand_atd.ExecuteNonQuery()

                    objConnection_atd.Close()

                End If

            Next

            mobj_Message.AddMessage("Record Count:  " & int_Count.ToString, StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub
End Class
