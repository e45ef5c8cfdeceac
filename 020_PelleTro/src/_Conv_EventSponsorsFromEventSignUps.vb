' Builds event sponsor records from existing sign-ups whose price is marked as a sponsorship. It
' reads through SqlClient and passes the result to the Belbenix_Conversion gateway for writing.
' Callers set the two connection strings, call InitializeConversion and SetStatusMessage, and then
' call RunConversion. Unlike the sign-up conversions, RunConversion keeps its tables as locals, so
' each call starts from empty tables.
Imports Belbenix_Conversion = PrisaLin.Belbenix_Conversion
Imports StatusMessage = PrisaLin.StatusMessage

Public Class _Conv_EventSponsorsFromEventSignUps
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Designer constructor: runs the parameterless constructor, then adds the instance to the
    ''' container so the container disposes it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

#Region "Class Variables"

    ''' <summary>
    ''' Created in InitializeConversion; RunConversion writes the sponsor table through it.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' Both ends are SQL Server through SqlClient, and RunConversion queries only through the
    ''' source adapter.
    ''' </summary>
    Private mobj_SourceConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_SourceDataAdapter As System.Data.SqlClient.SqlDataAdapter

    Private mobj_DestinationConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As System.Data.SqlClient.SqlDataAdapter

    Private mobj_Message As StatusMessage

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
    ''' Builds objects only; the connections stay closed until Fill opens them, so connection errors
    ''' appear in RunConversion.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            'Create instance of conversion object for ISNULL replacement and general purpose functions
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Required before RunConversion, which logs completion through this sink.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    'This method does the actual conversion.
    Public Sub RunConversion()
        Try

            ' Local tables, so repeated calls do not accumulate rows from earlier runs.
            Dim dtbSource As New DataTable
            Dim dtbDest As New dsEventSponsors.EventSponsorsDataTable

            ' The inner join keeps only sign-ups whose profileid exists in profile, and the
            ' subquery limits them to prices with issponsorship = 1. Each match becomes one
            ' sponsor row with no de-duplication, so a profile with two sponsorship sign-ups for
            ' one event yields two rows.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select eventsignups.profileid, eventid, website, reportname from eventsignups inner join profile on eventsignups.profileid = profile.profileid where eventpriceid in (select eventpriceid from eventprice where issponsorship = 1)"
            mobj_SourceDataAdapter.Fill(dtbSource)

            For Each drSource As DataRow In dtbSource.Rows
                Dim drDest As dsEventSponsors.EventSponsorsRow
                drDest = dtbDest.NewEventSponsorsRow

                drDest.ProfileID = drSource("profileid")
                drDest.EventID = drSource("eventid")
                ' The sponsor name is the profile's reportname and the website the profile's
                ' website column; both are assigned raw, without ToString.
                drDest.SponsorName = drSource("reportname")
                drDest.SponsorWebsite = drSource("website")
                ' Both timestamps are the time of the conversion, not dates from the source
                ' sign-up.
                drDest.DateCreated = Date.Now
                drDest.DateChanged = Date.Now

                dtbDest.Rows.Add(drDest)
            Next

            If dtbDest.Rows.Count > 0 Then
                ' The gateway is called only when at least one sponsor row was built; its second
                ' argument is True here, where the sign-up conversions pass False.
                mobj_ConversionGateway.PopulateEventSponsorsTable(dtbDest, True, False, Nothing)
            End If

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' Rethrown as a plain Exception that carries only the innermost exception's text and
            ' stack trace.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

#End Region

End Class
