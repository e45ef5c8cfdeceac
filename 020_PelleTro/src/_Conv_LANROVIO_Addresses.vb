' Reads address rows from an Excel worksheet through OLE DB and writes each one as an update to
' the profile address table in a SQL Server database. Callers set both connection strings, pass a
' StatusMessage through SetStatusMessage, and call InitializeConversion before RunConversion,
' because RunConversion uses the adapter and the message object that those calls set up.
' RunConversion fills a source table and splits each zip into a five-character part and an
' extension. It logs each row and then runs one parameterized UPDATE per row on a connection of
' its own. Failures reach the caller as a new exception that carries the innermost error's text.
Imports WelviNo
Imports BelreNo

Public Class _Conv_LANROVIO_Addresses
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so InitializeComponent has run
        ' before the component is added to the container.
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
    Private mobj_ConversionGateway As Belbenix_Conversion

    ''' <summary>
    ''' Both strings start empty and are read only when InitializeConversion and RunConversion run,
    ''' so they must be set before those calls.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter

    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' RunConversion fills this table and never clears it, so a second run appends the sheet's rows
    ''' again and repeats their updates.
    ''' </summary>
    Private mobj_SourceTable_Updates As New DataTable

    Private mobj_SourceTable_Profile As New DataTable

    Private mobj_Message As StatusMessage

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
    ''' Builds the connection and adapter objects without opening any connection, because Fill opens
    ''' and closes the OLE DB connection itself. Both select commands get a 360-second timeout, and
    ''' any exception goes back to the caller.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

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

            ' Under the Excel OLE DB convention, [sheet1$] names a worksheet. The sheet itself
            ' filters out rows whose id is not greater than zero.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where id > 0"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Updates)

            For Each objdatarow As DataRow In mobj_SourceTable_Updates.Rows

                If Not IsDBNull(objdatarow("id")) Then

                    ' The id becomes the profileid parameter of the UPDATE below.
                    Dim lngID As Integer = CInt(objdatarow("id"))

                    Dim strAddress1 As String = objdatarow("address1").ToString.Trim
                    Dim strAddress2 As String = objdatarow("address2").ToString.Trim

                    Dim strCity As String = objdatarow("city").ToString.Trim

                    Dim strState As String = objdatarow("state").ToString.Trim

                    Dim strZip As String = objdatarow("zip").ToString.Trim

                    Dim strZipExt As String = ""

                    ' A zip such as "12345-6789" (length 10) becomes zip "12345" and extension
                    ' "6789", because the extension starts after the separator at index 5. A value
                    ' of six characters or fewer stays whole, with an empty extension.
                    If Len(strZip) > 6 Then

                        strZipExt = strZip.ToString.Trim.Substring(6)

                        strZip = strZip.ToString.Trim.Substring(0, 5)

                    End If

                    ' The row is logged before its update runs, so the last message shows which
                    ' row was in progress if the update fails.
                    mobj_Message.AddMessage("ID " & lngID.ToString.Trim & " " & strAddress1 & " " & strAddress2 & " " & strCity & " " & strState & " " & strZip & " " & strZipExt, StatusMessage.MessageType.Message)

                    ' Each row gets its own connection, opened here and closed right after its
                    ' single UPDATE.
                    Dim objConnection As New SqlClient.SqlConnection(mstr_DestinationConnectionString)

                    objConnection.Open()

                    Dim objCommand As New SqlClient.SqlCommand

                    objCommand.Connection = objConnection

                    ' Only the address with type 2 for the matching profile is changed, and
                    ' datechanged takes the database server's clock. If no such row exists, the
                    ' statement affects nothing and raises no error.
                    objCommand.CommandText = "update profileaddress set datechanged = getdate(), address1 = @address1, address2 = @address2, city = @city, state = @state, zip = @zip, zipext = @zipext where addresstypeid = 2 and profileid = @profileid"

                    objCommand.Parameters.AddWithValue("@address1", strAddress1)
                    objCommand.Parameters.AddWithValue("@address2", strAddress2)
                    objCommand.Parameters.AddWithValue("@city", strCity)
                    objCommand.Parameters.AddWithValue("@state", strState)
                    objCommand.Parameters.AddWithValue("@zip", strZip)
                    objCommand.Parameters.AddWithValue("@zipext", strZipExt)
                    objCommand.Parameters.AddWithValue("@profileid", lngID)

                    objCommand.CommandTimeout = 30

                    objCommand.ExecuteNonQuery()

                    objConnection.Close()

                End If

            Next

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' Callers get a plain Exception whose message is the innermost exception's full text,
            ' stack trace included, whatever the original type was.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub


End Class
