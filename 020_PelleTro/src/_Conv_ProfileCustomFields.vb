' Reads the custom15 column of a table named memb through OLE DB and turns each non-blank value
' into a profile custom-field row, with custom field id 1 and keyed by the record's id. The typed
' rows are collected in one table, which goes to the conversion gateway in one call only when at
' least one row was built. Callers set both connection strings, call InitializeConversion and
' SetStatusMessage, then call RunConversion. RunConversion needs the adapter, gateway and
' StatusMessage set.
Option Strict Off
Option Explicit On

Imports PelleTro.dsProfileCustomFields
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class _Conv_ProfileCustomFields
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
    ''' Created in InitializeConversion from the destination connection string.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' Cleared at the start of each run. The typed destination table below is not cleared, so rows
    ''' from an earlier run are still in it when the gateway is called again.
    ''' </summary>
    Private mobj_SourceTable_CustomFields As New DataTable
    Private mobj_DestTable_ProfileCustomFields As New ProfileCustomFieldsDataTable

    Private mobj_SourceTable_CustFieldsProfile As New DataTable
    Private mobj_SourceTable_WCProfile As New DataTable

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

            ' Both connection strings are read here, so they must be set first; neither connection
            ' is opened in this method.
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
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

            ' Clearing before Fill keeps a second run from adding the same source rows twice.
            mobj_SourceTable_CustomFields.Clear()
            ' The SQL filter removes empty values. Values made only of spaces still pass it and
            ' are caught by the trim check in the loop.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select id, custom15 from memb where custom15 <> ''"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_CustomFields)

            For Each dr As DataRow In mobj_SourceTable_CustomFields.Rows
                ' For " " the trimmed value is empty, so no row is made; for " Gold " a row is
                ' made with FieldValue "Gold".
                If dr("custom15").ToString.Trim <> "" Then
                    Dim drProfileCustomFields As ProfileCustomFieldsRow
                    drProfileCustomFields = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
                    ' CInt throws on a non-numeric id, which ends the run through the Catch; every
                    ' row uses custom field id 1.
                    drProfileCustomFields.ProfileID = CInt(dr("id"))
                    drProfileCustomFields.CustomFieldID = 1
                    drProfileCustomFields.FieldValue = dr("custom15").ToString.Trim
                    mobj_DestTable_ProfileCustomFields.Rows.Add(drProfileCustomFields)
                End If
            Next

            ' With no non-blank values the gateway is not called at all, but the completion
            ' message below is still written.
            If mobj_DestTable_ProfileCustomFields.Rows.Count > 0 Then mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, False, False, Nothing)

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' The rethrown exception's message is the innermost exception's full text, including
            ' its stack trace.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

#End Region

End Class
