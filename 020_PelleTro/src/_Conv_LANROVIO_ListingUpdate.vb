' Overwrites listing descriptions in the SQL Server destination with comment text read from the
' OLE DB source table mmpublin. RunConversion reads every row with a positive pul_orgfk. For each
' row it runs a parameterized UPDATE that matches listing.profileid to that key, so the source
' organization key is used directly as the destination profile ID. SetStatusMessage and
' InitializeConversion must be called first, because the loop uses the source adapter and writes a
' status line for each row.
Imports System.ComponentModel
Imports BraraLin
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class _Conv_LANROVIO_ListingUpdate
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

        'Add any initialization after the InitializeComponent() call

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

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    Private mobj_SourceTable_Updates As New DataTable
    Private mobj_SourceTable_Profile As New DataTable

    Private mobj_Message As StatusMessage

    Public Property SourceConnectionString() As String
        Set(ByVal Value As String)
            Me.mstr_SourceConnectionString = Value
        End Set
        Get
            Return Me.mstr_SourceConnectionString
        End Get
    End Property

    Public Property DestinationConnectionString() As String
        Set(ByVal Value As String)
            Me.mstr_DestinationConnectionString = Value
        End Set
        Get
            Return Me.mstr_DestinationConnectionString
        End Get
    End Property


    ''' <summary>
    ''' Both connection strings must be set before this call. No connection is opened here, because
    ''' Fill opens the source connection when it runs.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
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


    ''' <summary>
    ''' Each update also sets datechanged to the server's current time. A profileid with no listing
    ''' row updates nothing and raises no error. Errors are rethrown wrapped in the base exception's
    ''' full text.
    ''' </summary>
    Public Sub RunConversion()


        Try

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select pul_orgfk, pul_comments from mmpublin where pul_orgfk > 0"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Updates)

            For Each dr_SourceRecord As DataRow In mobj_SourceTable_Updates.Rows
                ' The IsDBNull check guards the CInt conversion. A null pul_comments becomes an
                ' empty string through ToString, so that listing's descr is cleared.
                If Not IsDBNull(dr_SourceRecord.Item("pul_orgfk")) Then
                    Dim int_orgfk As Integer = CInt(dr_SourceRecord.Item("pul_orgfk"))
                    Dim str_comment As String = dr_SourceRecord.Item("pul_comments").ToString.Trim

                    mobj_Message.AddMessage("ID " & int_orgfk.ToString.Trim & " " & str_comment, StatusMessage.MessageType.Message)



                    ' A new connection is opened and then closed for each row's update.
                    Dim connection As New SqlClient.SqlConnection(mstr_DestinationConnectionString)

                    connection.Open()

                    Dim command1 As New SqlClient.SqlCommand

                    command1.Connection = connection
                    command1.CommandText = "update listing set datechanged = getdate(), descr = @descr where profileid = @profileid"
                    command1.Parameters.AddWithValue("@descr", str_comment)
                    command1.Parameters.AddWithValue("@profileid", int_orgfk)
                    ' This command waits at most 30 seconds, against the 360 seconds set on the
                    ' source query.
                    command1.CommandTimeout = 30
                    command1.ExecuteNonQuery()

                    connection.Close()
                End If
            Next

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

End Class
