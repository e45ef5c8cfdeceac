' Pulls start and end dates out of invoice line-item descriptions worded "... covering <date>
' through <date>" and writes them to the line item's service-period columns in the destination
' database. Callers set both connection strings, call InitializeConversion, supply a StatusMessage
' through SetStatusMessage, then call RunConversion. RunConversion runs UpdateServicePeriods and
' then posts a completion line. Every candidate row is logged, but only rows whose two extracted
' strings pass IsValidDate are updated, each over its own connection.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports WelviNo
Imports BraraLin
Public Class _Conv_ServicePeriodUpdates_EVLEVIA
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As SqlConnection
    Private mobj_SourceDataAdapter As SqlDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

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
    ''' Both connection-string properties must be set before this runs, because each connection
    ''' reads its string only when it is constructed.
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

    Public Sub RunConversion()

        UpdateServicePeriods()

        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

    End Sub

    Private Sub UpdateServicePeriods()

        Dim dtb_Source As DataTable
        Dim dr_Row As DataRow


        Try

            dtb_Source = New DataTable

            ' Matches line items whose changedby is exactly 'wc conversion' and whose description,
            ' cut to 200 characters by the cast, contains both 'covering' and 'through '.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select invoicenum, lineitemid, descr from invoicelineitem where cast(descr as nvarchar(200)) like '%covering%' and cast(descr as nvarchar(200)) like '%through %' and changedby = 'wc conversion'"
            mobj_SourceDataAdapter.Fill(dtb_Source)

            Dim int_Count As Integer = 0


            For Each dr_Row In dtb_Source.Rows

                If mobj_ConversionGateway.IFNull(dr_Row("lineitemid"), 0) > 0 Then


                    Dim string_NewStartPeriod As String = ""
                    Dim string_NewEndPeriod As String = ""
                    int_Count = int_Count + 1

                    ' The logged position of 'covering' is the anchor for both substrings below.
                    mobj_Message.AddMessage("invnum " & dr_Row("invoicenum") & " " & dr_Row("descr") & " " & dr_Row("descr").ToString.IndexOf("covering"), StatusMessage.MessageType.Message)

                    ' The offsets assume 10-character dates. 'covering' is 8 characters plus a
                    ' space, which gives +9; the end date follows 10 date characters and ' through
                    ' ' (9 characters), which gives +28. Example: in "Dues covering 01/15/2023
                    ' through 01/14/2024", 'covering' sits at 5, so the start is read at 14 and
                    ' the end at 33. IndexOf runs on the untrimmed text but Substring on the
                    ' trimmed text, so the positions agree only when there are no leading spaces.
                    ' A description too short throws, and the catch ends the whole run.
                    string_NewStartPeriod = dr_Row("descr").ToString.Trim.Substring(dr_Row("descr").ToString.IndexOf("covering") + 9, 10)
                    string_NewEndPeriod = dr_Row("descr").ToString.Trim.Substring(dr_Row("descr").ToString.IndexOf("covering") + 28, 10)

                    mobj_Message.AddMessage("  new start: " & string_NewStartPeriod & " new end: " & string_NewEndPeriod, StatusMessage.MessageType.Message)
                    mobj_Message.AddMessage("----------------------------------------------------------------------------------------------------------", StatusMessage.MessageType.Message)

                    ' And evaluates both calls. A row that fails either check is still logged and
                    ' counted, but it is not updated.
                    If mobj_ConversionGateway.IsValidDate(string_NewStartPeriod) And mobj_ConversionGateway.IsValidDate(string_NewEndPeriod) Then

                        Dim objConnection_atd As New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
                        objConnection_atd.Open()

                        Dim objCommand_atd As New SqlClient.SqlCommand()
                        objCommand_atd.Connection = objConnection_atd
                        ' Stamping changedby with 'wlcadmin sp update' means the row no longer
                        ' matches the exact 'wc conversion' filter on a later run.
                        objCommand_atd.CommandText = "update invoicelineitem set serviceperiod_startperiod = @startperiod, serviceperiod_endperiod = @endperiod, changedby = 'wlcadmin sp update' where lineitemid = @lineitemid"
                        objCommand_atd.Parameters.AddWithValue("@startperiod", string_NewStartPeriod)
                        objCommand_atd.Parameters.AddWithValue("@endperiod", string_NewEndPeriod)
                        objCommand_atd.Parameters.AddWithValue("@lineitemid", dr_Row("lineitemid"))
                        objCommand_atd.CommandTimeout = 30
                        objCommand_atd.ExecuteNonQuery()

                        objConnection_atd.Close()

                    End If

                End If

            Next

            ' This is reached only when every row succeeds; an exception skips it.
            dtb_Source.Dispose()

            mobj_Message.AddMessage("Record Count:  " & int_Count.ToString, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Any single failing row stops the remaining rows, and the caller receives the base
            ' exception's full text.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

End Class
