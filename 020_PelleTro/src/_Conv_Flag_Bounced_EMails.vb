' Flags bounced e-mail addresses by reading every row with a non-blank e-mail from the first
' worksheet of an OLE DB source and looking that address up among SQL Server profiles whose orgind
' is 0. Each matching profile gets an affpro row with the code 'Bounced E-Mail Address'. Unmatched
' people are reported once each and written to a text file at the end. Callers set both connection
' strings, then call InitializeConversion and SetStatusMessage, and only then call RunConversion.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WelviNo
Imports Belbenix_Conversion
Public Class _Conv_Flag_Bounced_EMails
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' The two connection strings are read only by InitializeConversion, so changing them
    ''' afterwards has no effect until it runs again.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' These connections and adapters are built once and reused for every source row. RunConversion
    ''' needs them already created.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' This must be assigned through SetStatusMessage before RunConversion, or the first AddMessage
    ''' call fails on Nothing.
    ''' </summary>
    Private mobj_Message As StatusMessage

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Neither connection is opened here. The adapters' Fill calls open and close them as needed.
    ''' Both select commands allow 360 seconds for a query.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter()
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand()
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlDataAdapter()
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
    Public Sub RunConversion()
        Try

            mobj_Message.AddMessage("Conversion Started:  " + DateTime.Now.ToString.Trim + " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            Dim objDataTable_Source As New DataTable
            Dim objDataTable_Destination As New DataTable
            ' [sheet1$] is how OLE DB addresses an Excel worksheet. The filter drops rows whose
            ' e-mail cell is empty, so only addressed rows are looked up.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where [email address] <> ''"
            mobj_SourceDataAdapter.Fill(objDataTable_Source)

            Dim arr_Skips As New ArrayList
            Dim sb_Output As New System.Text.StringBuilder("")

            For Each objDataRow_Source As DataRow In objDataTable_Source.Rows

                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where orgind = 0 and (email <> '' and email = @email)"
                ' The same command object serves every row, so the previous @email parameter must
                ' be removed before adding the new one.
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@email", objDataRow_Source.Item("email address").ToString.Trim)
                ' Fill appends to an existing table, so clearing it keeps one row's matches from
                ' being counted with the next row's.
                objDataTable_Destination.Clear()
                mobj_DestinationDataAdapter.Fill(objDataTable_Destination)
                Dim int_Match_Count As Integer = objDataTable_Destination.Rows.Count
                Dim int_Profile_ID As Integer = 0
                ' Every profile sharing the address is flagged. Two profiles with one e-mail give
                ' two inserts, and a repeated spreadsheet row inserts again.
                If int_Match_Count > 0 Then
                    For Each objDataRow_Destination As DataRow In objDataTable_Destination.Rows
                        int_Profile_ID = CInt(objDataRow_Destination.Item("profileid"))
                        mobj_Message.AddMessage("MATCH for " + objDataRow_Source.Item("last name").ToString.Trim + " " + objDataRow_Destination.Item("profileid").ToString, StatusMessage.MessageType.Message)

                        ' Each insert uses its own connection, opened and closed around a single
                        ' statement, independent of the reused select connection.
                        Dim objInsertConnection As New SqlConnection(mstr_DestinationConnectionString)
                        objInsertConnection.Open()
                        Dim objInsertCommand As New SqlCommand
                        objInsertCommand.Connection = objInsertConnection
                        objInsertCommand.CommandText = "insert into affpro(profileid, affcode) values(@profileid,'Bounced E-Mail Address')"
                        objInsertCommand.Parameters.AddWithValue("@profileid", int_Profile_ID)
                        objInsertCommand.CommandTimeout = 30
                        objInsertCommand.ExecuteNonQuery()
                        objInsertConnection.Close()
                    Next 'for each objdatarow_destination in objdatatable_destination
                Else
                    ' This message is logged for every unmatched row, including repeats. The text
                    ' file gets only the first occurrence of each.
                    mobj_Message.AddMessage("NO MATCH for " + objDataRow_Source.Item("first name").ToString.Trim + " " + objDataRow_Source.Item("last name").ToString.Trim + " " + objDataRow_Source.Item("email address").ToString.Trim, StatusMessage.MessageType.Message)

                    If Not arr_Skips.Contains(objDataRow_Source.Item("first name").ToString.Trim + objDataRow_Source.Item("last name").ToString.Trim + objDataRow_Source.Item("email address").ToString.Trim) Then
                        sb_Output.Append(vbCrLf + objDataRow_Source.Item("first name").ToString.Trim + " " + objDataRow_Source.Item("last name").ToString.Trim + " " + objDataRow_Source.Item("email address").ToString.Trim)
                        arr_Skips.Add(objDataRow_Source.Item("first name").ToString.Trim + objDataRow_Source.Item("last name").ToString.Trim + objDataRow_Source.Item("email address").ToString.Trim)
                    End If
                End If


            Next 'for each objdatarow_source in objdatatable_source

            ' Passing False overwrites any earlier file. Every entry begins with a line break, so
            ' the file starts with an empty line, or is empty when all rows matched.
            My.Computer.FileSystem.WriteAllText("D:\_TEMP\ProfilesNotFound.txt", sb_Output.ToString, False)

            mobj_Message.AddMessage("Conversion Finished:  " + DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Only the innermost exception's text survives, wrapped in a plain Exception, so
            ' callers cannot catch by the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

End Class
