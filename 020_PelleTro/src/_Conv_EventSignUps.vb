' Copies exhibitor records for three show codes from an OLE DB source into a typed event sign-up
' table, then hands that table to the Belbenix_Conversion gateway to write to the SQL Server
' destination. Callers set both connection strings and call InitializeConversion to build the
' connections, adapters and gateway. They then call SetStatusMessage, and only after that
' RunConversion. For each source row, SetIDFields turns the show code into the event and event
' price IDs held in two shared fields. A per-row query against the destination's profile table
' supplies the organisation's name, address and contact details.
Imports Belbenix_Conversion = PrisaLin.Belbenix_Conversion
Imports StatusMessage = PrisaLin.StatusMessage

Public Class _Conv_EventSignUps

#Region "Class Variables"

    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string; RunConversion uses
    ''' it for IFNull on source values and for the single bulk write at the end.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' The source is read through OLE DB, while the destination, including the profile lookups,
    ''' goes through SqlClient. Neither connection is opened here, since DataAdapter.Fill opens and
    ''' closes a closed connection itself.
    ''' </summary>
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    Private mobj_DestConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestDataAdapter As System.Data.SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Source and destination tables live as long as the instance and are never cleared. A second
    ''' RunConversion on the same object would therefore append to the rows already loaded and
    ''' converted.
    ''' </summary>
    Private mobj_SourceTable_EventSignUps As New System.Data.DataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable

    ''' <summary>
    ''' Reused for every source row; RunConversion clears it before each profile query so one
    ''' exhibitor's details cannot carry over to the next.
    ''' </summary>
    Private mobj_SourceTable_Profile As New System.Data.DataTable

    ''' <summary>
    ''' Written by SetIDFields and read by RunConversion for the row just mapped; both stay 0 until
    ''' a show code matches.
    ''' </summary>
    Private mintEventID As Integer = 0
    Private mintEventPriceID As Integer = 0
    ''' <summary>
    ''' Must be supplied through SetStatusMessage before RunConversion, which writes to it without
    ''' checking it.
    ''' </summary>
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
    ''' Only builds objects; no connection is opened here, so a bad connection string surfaces at
    ''' RunConversion's first Fill. The timeout of 360 is in seconds for each select.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_DestDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
            mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360

            'Create instance of conversion object for ISNULL replacement and general purpose functions
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    'This method does the actual conversion.
    Public Sub RunConversion()
        Try
            Dim drSource As DataRow

            ' Only three show codes are selected, so of the codes SetIDFields knows, just 06HRCON,
            ' 07HRCON and 08HRCON are reached from here.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from texhibit where tex_showid in ('06HRCON','07HRCON','08HRCON') order by tex_showid"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventSignUps)

            For Each drSource In mobj_SourceTable_EventSignUps.Rows
                ' The show code is trimmed and upper-cased so it matches the Select Case labels
                ' exactly, e.g. ' 07hrcon' becomes '07HRCON' and yields event 896, price 2718.
                SetIDFields(drSource("tex_showid").ToString.Trim.ToUpper)
                Dim drDestRow As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow

                ' Logged before the profile lookup, so when the run fails the last message names
                ' the row being processed.
                mobj_Message.AddMessage("showid:  " + mobj_ConversionGateway.IFNull(drSource("tex_showid"), 0).ToString.Trim + " masid:  " + mobj_ConversionGateway.IFNull(drSource("tex_masid"), "").ToString.Trim, StatusMessage.MessageType.Message)

                ' The master id is the profile key; it is turned into a string and then assigned
                ' to an Integer by VB's implicit conversion. A non-numeric id fails that
                ' conversion and the whole run stops in the Catch.
                Dim lngProfileID As Integer = mobj_ConversionGateway.IFNull(drSource("tex_masid"), 0).ToString.Trim

                ' These stay empty when no profile row matches, so the sign-up is still written
                ' with only the IDs, amount and fixed values filled.
                Dim strOrgName As String = ""
                Dim strAddress1 As String = ""
                Dim strAddress2 As String = ""
                Dim strCity As String = ""
                Dim strState As String = ""
                Dim strZip As String = ""
                Dim strPhone As String = ""
                Dim strEmail As String = ""

                'Set the destination row properties for selected source row
                'Get profile info
                mobj_DestDataAdapter.SelectCommand.CommandText = "select * from profile where profileid = " & lngProfileID
                ' The profile query, built just above by appending the numeric id to the SQL text,
                ' runs against the destination database, not the source. The table is cleared
                ' first because Fill appends.
                mobj_SourceTable_Profile.Clear()
                mobj_DestDataAdapter.Fill(mobj_SourceTable_Profile)
                Dim drProfile As DataRow
                ' If several profile rows come back, each one overwrites the strings, so the last
                ' row's values win.
                For Each drProfile In mobj_SourceTable_Profile.Rows
                    mobj_Message.AddMessage("masid:  " + mobj_ConversionGateway.IFNull(drSource("tex_masid"), "").ToString.Trim + " profileid:  " + mobj_ConversionGateway.IFNull(drProfile("profileid"), 0).ToString.Trim, StatusMessage.MessageType.Message)
                    strOrgName = drProfile("reportname").ToString.Trim
                    strAddress1 = drProfile("address1").ToString.Trim
                    strAddress2 = drProfile("address2").ToString.Trim
                    strCity = drProfile("city").ToString.Trim
                    strState = drProfile("state").ToString.Trim
                    strZip = drProfile("zip").ToString.Trim
                    strPhone = drProfile("workphone").ToString.Trim
                    strEmail = drProfile("email").ToString.Trim
                Next

                ' EventID and EventPriceID come from the fields SetIDFields set at the top of this
                ' iteration.
                drDestRow.ProfileID = lngProfileID
                drDestRow.EventID = mintEventID
                drDestRow.EventPriceID = mintEventPriceID

                ' Every converted row is recorded as an organisation sign-up, with Amount taken
                ' from the tex_botpd column through IFNull.
                drDestRow.OrgInd = True
                drDestRow.Amount = mobj_ConversionGateway.IFNull(drSource("tex_botpd"), 0)
                drDestRow.OrgName = strOrgName
                drDestRow.Address1 = strAddress1
                drDestRow.Address2 = strAddress2
                drDestRow.City = strCity
                drDestRow.State = strState
                drDestRow.Zip = strZip
                drDestRow.Phone = strPhone
                drDestRow.Email = strEmail

                ' DateCreated and DateChanged get the time of the run rather than source dates,
                ' and every row gets the fixed RefNo 'TASS'.
                drDestRow.ReminderType = ""
                drDestRow.DateChanged = Date.Now
                drDestRow.DateCreated = Date.Now
                drDestRow.RefNo = "TASS"

                'Add the source row to the dest table
                mobj_DestTable_EventSignUps.Rows.Add(drDestRow)

            Next

            'Write Datatables to Dest Database
            If mobj_DestTable_EventSignUps.Rows.Count > 0 Then
                ' The gateway receives the whole table in one call, and only when at least one row
                ' was built. An empty source therefore leads to no write, only the completion
                ' message.
                Call mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, False, False, Nothing)
            End If

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' Only the innermost exception survives, flattened by ToString into message plus stack
            ' trace inside a plain Exception, so callers cannot catch by the original type.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Maps a show code to fixed event and event price IDs by overwriting the two class fields; its
    ''' return value is Nothing and is not used. A code not listed leaves both fields as the
    ''' previous row set them, or 0 for the first row.
    ''' </summary>
    Private Function SetIDFields(ByVal strShowID As Object) As Object
        Select Case strShowID
            Case "05HRCON"
                mintEventID = 810
                mintEventPriceID = 2711
            Case "06HRCON"
                mintEventID = 860
                mintEventPriceID = 2712
            Case "10AHR"
                mintEventID = 493
                mintEventPriceID = 2713
            Case "01HRCONF"
                mintEventID = 630
                mintEventPriceID = 2714
            Case "02HRCONF"
                mintEventID = 675
                mintEventPriceID = 2715
            Case "03HRCONF"
                mintEventID = 724
                mintEventPriceID = 2716
            Case "04HRCONF"
                mintEventID = 772
                mintEventPriceID = 2717
            Case "07HRCON"
                mintEventID = 896
                mintEventPriceID = 2718
            Case "08HRCON"
                mintEventID = 942
                mintEventPriceID = 2650
            Case "96ENVLAW"
                mintEventID = 407
                mintEventPriceID = 2719
            Case "99HC"
                mintEventID = 569
                mintEventPriceID = 2720
            Case "9AHR"
                mintEventID = 449
                mintEventPriceID = 2721
            Case "8AHR"
                mintEventID = 406
                mintEventPriceID = 2722
            Case "99Y2K"
                mintEventID = 544
                mintEventPriceID = 2723
        End Select
    End Function

#End Region

End Class
