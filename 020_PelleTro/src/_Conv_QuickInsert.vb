' Copies memo text from the cwmems table of an OLE DB source into the destination SQL Server
' profilenotes table, inserting one note per row with the row's memid as the profileid. The caller
' sets the connection strings, then calls InitializeConversion, SetStatusMessage and RunConversion
' in that order. The source adapter and gateway built by InitializeConversion must exist before
' the run, and the status object must be set before the final message is logged. Rows are inserted
' as they are read, so a failure partway leaves the earlier notes in place.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports WL = WelviNo.dsProfile
Imports WL_Address = WelviNo.dsProfileAddress
Imports WL_Emplid = WelviNo.dsProfileEMPLID
Imports WL_Relations = WelviNo.dsProfileRelations
Public Class _Conv_QuickInsert
    Inherits Component

    ''' <summary>
    ''' Used here only for the IFNull check on the memo column.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    '   these variables are set by the encapsulating UC
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Built in InitializeConversion; RunConversion opens a separate connection for each insert
    ''' instead.
    ''' </summary>
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    '   source tables
    Private mobj_SourceTable_Inserts As New DataTable
    Private mobj_SourceTable_Profile As New DataTable

    Private mobj_Message As StatusMessage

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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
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

    Public Sub InitializeConversion()
        Try

            ' Neither connection is opened here; Fill opens the source connection on demand.
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter()
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlDataAdapter()
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            '   create conversion gateway object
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

            '   load source table
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select memid, memos from cwmems"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Inserts)

            '   loop through the source table and create a destination record for each records
            For Each dr_Mem As DataRow In mobj_SourceTable_Inserts.Rows
                ' Rows whose memo is empty or only whitespace are skipped, so they create no note.
                If mobj_ConversionGateway.IFNull(dr_Mem.Item("memos"), "").ToString.Trim <> "" Then
                    Dim strMemos As String = dr_Mem.Item("memos").ToString.Trim
                    ' The ID is kept as trimmed text, so AddWithValue sends it as a string
                    ' parameter and SQL Server converts it to the profileid column's type.
                    Dim intProfileID As String = dr_Mem.Item("memid").ToString.Trim

                    ' Parameters carry both values, so quotes or other characters in a memo go
                    ' into the note unchanged.
                    Dim strInsertCommand As String = "insert into profilenotes (profileid, notes) values (@profileid, @notes)"
                    '   insert the records
                    Dim Conn As New SqlConnection(mstr_DestinationConnectionString)
                    ' Each insert opens its own connection and runs outside any transaction, so
                    ' every row commits on its own.
                    Conn.Open()
                    Dim cmd As New SqlCommand
                    cmd.Connection = Conn
                    cmd.CommandText = strInsertCommand
                    cmd.Parameters.AddWithValue("@profileid", intProfileID)
                    cmd.Parameters.AddWithValue("@notes", strMemos)
                    ' Per-insert timeout in seconds, shorter than the 360 seconds used for the
                    ' source query.
                    cmd.CommandTimeout = 30
                    cmd.ExecuteNonQuery()
                    Conn.Close()

                End If
            Next


            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Rethrows as a new exception carrying only the innermost exception's text.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

End Class
