' Reads rows from the first worksheet of an Excel workbook that have a positive belbenix id and a
' negative amount, and turns each into an unapplied-payment row with a positive amount. It then
' hands the whole set to the conversion gateway for the SQL Server destination. The caller sets
' both connection strings, calls InitializeConversion, supplies a StatusMessage through
' SetStatusMessage, and then calls RunConversion, which depends on all three having been done.
Imports WelviNo
Imports BraraLin
Imports System.ComponentModel


Public Class _Conv_UnappliedPayments
    Inherits Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As IContainer)
        '
        ' Required for Windows.Forms Class Composition Designer support
        '
        MyClass.New()
        ' Adding the instance to the container lets the container dispose it along with its other
        ' components.
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'It can be modified using the Component Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Passed to the gateway together with the unapplied payments; it is True here, while the
    ''' invoice line-item conversion passes False.
    ''' </summary>
    Private mbol_DeleteRecords As Boolean = True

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

    Public Sub InitializeConversion()
        'Hook up database and initialize the source and destination data adapters and connection objects
        Try
            ' The connections are created but not opened; Fill opens and closes the source
            ' connection on its own, so a bad connection string only surfaces when RunConversion
            ' queries.
            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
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
        Try
            Dim dt_u As New DataTable
            Dim ds_u As New dsUnappliedPayments.UnappliedPaymentsDataTable

            ' Column names that contain spaces are bracketed; only credits, meaning rows with a
            ' negative amount, for a positive profile ID are read.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where [belbenix id] > 0 and amount < 0"

            mobj_SourceDataAdapter.Fill(dt_u)
            Dim total As Int32 = dt_u.Rows.Count

            For Each dr_upp As DataRow In dt_u.Rows
                Dim dr As dsUnappliedPayments.UnappliedPaymentsRow = ds_u.NewUnappliedPaymentsRow
                ' Workbook columns are looked up by header name, so the sheet needs headers with
                ' these names, including "ref#" and "trans date".
                dr.ProfileID = dr_upp("belbenix id")
                dr.Refno = dr_upp("ref#").ToString.Trim
                dr.PaymentDate = dr_upp("trans date")
                ' Negates the workbook credit so the stored payment is positive: an amount of
                ' -25.50 becomes 25.50.
                dr.Amount = -dr_upp("amount")
                dr.Notes = dr_upp("description").ToString.Trim
                ' The apply date follows the payment date, and each row starts out unposted.
                dr.ApplyDate = dr.PaymentDate
                dr.DateCreated = DateTime.Now
                dr.DateChanged = DateTime.Now
                dr.Posted = False
                dr.DatePosted = DateTime.Now
                ds_u.Rows.Add(dr)
            Next

            ' Skips the gateway call when no rows qualified, so an empty or all-debit sheet leaves
            ' the destination untouched.
            If ds_u.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateUnappliedPaymentsTable(ds_u, mbol_DeleteRecords, False, Nothing)
            End If

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception carrying the innermost exception's full
            ' text, and the completion message is skipped.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

        ' Needs the StatusMessage supplied through SetStatusMessage; it is reached only after a
        ' run without errors.
        mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
    End Sub

End Class
