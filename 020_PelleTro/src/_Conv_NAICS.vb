' Copies NAICS codes and descriptions from a SQL Server table named naics into a typed NAICS table
' and passes it to the conversion gateway in one call. Callers set the two connection strings,
' call InitializeConversion, then SetStatusMessage, and then RunConversion. RunConversion needs
' the adapter, the gateway and the StatusMessage all assigned. Both connections are created
' closed, and Fill opens and closes the source one.
Option Strict Off
Option Explicit On

Imports PelleTro.dsNAICS
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class _Conv_NAICS
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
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

#Region " Variable Declarations "

    ''' <summary>
    ''' Created from the destination connection string in InitializeConversion.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As SqlConnection
    Private mobj_SourceDataAdapter As SqlDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' Class-level and not cleared between runs, so repeated RunConversion calls build up rows in
    ''' both this table and the typed destination table.
    ''' </summary>
    Private mobj_SourceTable_NAICS As New DataTable
    Private mobj_DestTable_NAICS As New NAICSDataTable

    Private mobj_Message As StatusMessage

#End Region

#Region " Properties "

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

#Region " Public Functions "

    Public Sub InitializeConversion()

        Try

            ' Connection strings are read here, so they must be set before this call; a malformed
            ' string throws here, and the Catch passes it on to the caller.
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

        Try

            ' Fill opens the closed connection, runs the query and closes the connection again.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from naics"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_NAICS)
            For Each dr As DataRow In mobj_SourceTable_NAICS.Rows
                ' Rows with a null code are skipped. A null description becomes an empty string,
                ' because DBNull.ToString returns an empty string.
                If Not IsDBNull(dr("naics")) Then
                    Dim drNAICS As NAICSRow
                    drNAICS = mobj_DestTable_NAICS.NewNAICSRow
                    ' Codes and descriptions are trimmed of surrounding whitespace before being
                    ' stored.
                    drNAICS.NAICS = dr("naics").ToString.Trim
                    drNAICS.NAICSDescr = dr("naicsdescr").ToString.Trim
                    mobj_DestTable_NAICS.Rows.Add(drNAICS)
                End If
            Next
            ' Called once after all rows are mapped, so it is not reached if any row throws while
            ' mapping.
            mobj_ConversionGateway.PopulateNAICSTable(mobj_DestTable_NAICS, True, True, Nothing)

            ' No per-row message is written during the loop; this final message is the only one.
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' The new exception's message is the innermost exception's full text, including its
            ' stack trace.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

#End Region

End Class
