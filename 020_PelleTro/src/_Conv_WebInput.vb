' Reads request records through OLE DB and turns each one into a single web input row. That row
' stores the submitter's first name as the answer to a fixed question on a fixed page.
' InitializeConversion must run after both connection strings are set. SetStatusMessage must also
' be called before RunConversion, which reports completion through that object. Rows are collected
' in a typed table and handed to the gateway once.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class _Conv_WebInput


    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    Private mobj_ConnectionObject As SqlConnection

    Private mobj_SourceTable_WebInput As New DataTable
    Private mobj_DestTable_WebInput As New dsWebInput.WebInputDataTable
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
    ''' The source side uses OleDb, so the source string must be an OLE DB connection string. The
    ''' gateway gets the SQL Server destination string.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

            'connection object to connect to the source database
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            'initialize the data adapter 
            mobj_SourceDataAdapter = New OleDbDataAdapter
            'store the connection object in the data adapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout() = 360


            'connection object to connect to the destination database
            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            'initialize the data adapter 
            mobj_DestinationDataAdapter = New SqlDataAdapter
            'store the connection object in the data adapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout() = 360

            'instantiate the conversion object with the destination connection string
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
            ' Response IDs are numbered locally from 1 and are not taken from requestid.
            Dim intNewQuestionID As Integer = 1

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from TableName where requestid > 0 order by requestid"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_WebInput)

            For Each dr As DataRow In mobj_SourceTable_WebInput.Rows

                ' A row whose requestid is null or not positive is skipped, but the counter below
                ' still advances for it.
                If CInt(mobj_ConversionGateway.IFNull(dr("requestid"), 0)) > 0 Then

                    Dim objInputRowData As dsWebInput.WebInputRow
                    objInputRowData = mobj_DestTable_WebInput.NewWebInputRow

                    objInputRowData.ResponseID = intNewQuestionID
                    ' The date becomes trimmed text, or "1/1/1900" when null, and is converted
                    ' back to the column type on assignment.
                    objInputRowData.ResponseDate = mobj_ConversionGateway.IFNull(dr("datesubmitted"), "1/1/1900").ToString.Trim
                    objInputRowData.PageName = "Visitors_Guide.aspx"
                    objInputRowData.Question = "First Name"
                    objInputRowData.Response = mobj_ConversionGateway.IFNull(dr("firstname"), "").ToString.Trim

                    objInputRowData.DateCreated = Date.Now
                    objInputRowData.DateChanged = Date.Now
                    objInputRowData.ChangedBy = "wc conversion"

                    mobj_DestTable_WebInput.Rows.Add(objInputRowData)
                End If
                ' The counter advances for every source row, so IDs follow row position. If the
                ' second of three rows were skipped, the kept rows would get 1 and 3.
                intNewQuestionID += 1
            Next

            ' The gateway is called only when at least one row was built.
            If mobj_DestTable_WebInput.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateWebInputTable(mobj_DestTable_WebInput, False, False, Nothing)
            End If

            ' If SetStatusMessage was never called, this throws a NullReferenceException, which
            ' the catch below then wraps.
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' The new exception's message is the innermost exception's full text, stack trace
            ' included, and its original type is lost.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


End Class
