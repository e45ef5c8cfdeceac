' Rebuilds the reportname of each individual profile (orgind = 0) read from a source SQL Server
' database. It writes each value back to the destination database with one UPDATE per profile
' through UpdateWC. After the loop, RunConversion overwrites a text file with mobj_OutputFileText,
' which only Get_INDProfile and Get_ORGProfile append to. Those lookups find a profileid in the
' destination by name or by uc1, keep the last match in mint_ProfileID and record each unmatched
' search string once, while Fill_MHST_Users loads a username-to-usernum table into mhst_Users. The
' connection strings must be set and InitializeConversion and SetStatusMessage called before
' RunConversion.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports WL = WelviNo.dsProfile
Imports WL_Address = WelviNo.dsProfileAddress
Imports WL_Emplid = WelviNo.dsProfileEMPLID
Imports WL_Relations = WelviNo.dsProfileRelations
Imports System.Text

Public Class _Conv_QuickUpdate
    Inherits Component

    Private mobj_ConversionGateway As Belbenix_Conversion

    '   these variables are set by the encapsulating UC
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    '   we are only using one here as we are only going into the master table, not down into the child tables
    Private mobj_SourceConnectionObject As SqlConnection
    ''' <summary>
    ''' Both sides are SQL Server here; the source adapter feeds RunConversion and the destination
    ''' adapter is reused by both lookup functions.
    ''' </summary>
    Private mobj_SourceDataAdapter As SqlDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    '   source tables
    Private mobj_SourceTable_Updates As New DataTable
    Private mobj_SourceTable_Profile As New DataTable
    Private mobj_SourceTable_Relations As New DataTable

    ''' <summary>
    ''' Holds the profileid of the last row matched by either lookup; it stays 0 until a match and
    ''' keeps its old value when a later lookup finds nothing.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    ''' <summary>
    ''' marl_NotFound stops a search string being recorded twice; each new one is appended to
    ''' mobj_OutputFileText after a line break, so "AnnLee" then "BobKay" give a text that starts
    ''' with an empty line followed by the two names.
    ''' </summary>
    Private marl_NotFound As New ArrayList
    Private mobj_OutputFileText As New StringBuilder("")

    ''' <summary>
    ''' Keyed by trimmed username; Hashtable.Add throws an ArgumentException on a duplicate key, so
    ''' a repeated username or a second call to Fill_MHST_Users fails.
    ''' </summary>
    Private mhst_Users As New Hashtable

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

            mobj_SourceConnectionObject = New SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New SqlDataAdapter()
            mobj_SourceDataAdapter.SelectCommand = New SqlCommand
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
            ' Logs the start time and the process ID of the running conversion.
            mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            '   load source table
            Dim dt_sourcedata As New DataTable
            ' Reads every individual profile; organisations are left unchanged.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profile where orgind = 0"
            mobj_SourceDataAdapter.Fill(dt_sourcedata)

            Dim int_Counter As Integer = 0

            '   loop through the source table and create a destination record for each records
            For Each dr_Source As DataRow In dt_sourcedata.Rows

                Dim strReportName As String = ""
                ' Builds "prefix first last" and adds ", suffix" only when the suffix is
                ' non-blank, doubling single quotes so the value fits inside the quoted SQL
                ' literal; prefix "Dr.", first "Ann", last "O'Lee", suffix "Jr." gives "Dr. Ann
                ' O''Lee, Jr.".
                strReportName = mobj_ConversionGateway.IFNull(dr_Source.Item("prefix"), "").ToString.Trim.Replace("'", "''") & " " & mobj_ConversionGateway.IFNull(dr_Source.Item("firstname"), "").ToString.Trim.Replace("'", "''") & " " & mobj_ConversionGateway.IFNull(dr_Source.Item("lastname"), "").ToString.Trim.Replace("'", "''") & IIf(mobj_ConversionGateway.IFNull(dr_Source.Item("suffix"), "").ToString.Trim = "", "", ", " & mobj_ConversionGateway.IFNull(dr_Source.Item("suffix"), "").ToString.Trim.Replace("'", "''"))
                ' Trims the spaces left by a blank prefix or last name; a blank first name still
                ' leaves a double space inside, as in "Dr.  Lee".
                strReportName = strReportName.ToString.Trim
                ' The profileid is appended as read from the source row, so the UPDATE targets the
                ' destination row with the same ID.
                Dim strCommandText As String = "update profile set reportname = '" & strReportName & "' where profileid = " & dr_Source.Item("profileid")
                int_Counter += 1
                ' Each statement is logged in full with a running count before it runs.
                mobj_Message.AddMessage("#  " & int_Counter & " " & strCommandText, StatusMessage.MessageType.Message)
                ' A failing statement raises out of UpdateWC and ends the loop, leaving earlier
                ' updates applied.
                UpdateWC(strCommandText)
            Next


            ' Next, the accumulated not-found text overwrites a fixed local file (append is
            ' False); with no lookups during the run it holds only what earlier calls collected,
            ' or nothing.
            mobj_Message.AddMessage("out of  for-next loop", StatusMessage.MessageType.Message)
            '   write to a file

            My.Computer.FileSystem.WriteAllText("D:\_MT\ProfilesNotFound.txt", mobj_OutputFileText.ToString, False)



            mobj_Message.AddMessage("Conversion Finished:  " & DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub


    ''' <summary>
    ''' Runs one statement on its own connection, opened and closed per call, so each statement
    ''' commits separately; it declares no return type and returns no value.
    ''' </summary>
    Public Function UpdateWC(ByVal strCommandText As String)
        Try
            '   insert the records
            Dim Conn As New SqlConnection(mstr_DestinationConnectionString)
            Conn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Conn
            cmd.CommandText = strCommandText
            cmd.CommandTimeout = 30
            cmd.ExecuteNonQuery()
            Conn.Close()


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Function

    ''' <summary>
    ''' Looks up individuals whose firstname and lastname, joined with no separator, equal the
    ''' trimmed search string, e.g. "AnnLee".
    ''' </summary>
    Public Function Get_INDProfile(ByVal strSearchString As String)

        Try


            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where orgind = 0 and (firstname + lastname) = @SearchString"
            ' The shared command is reused, so its old parameter is cleared before the new one is
            ' added.
            mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
            mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@SearchString", strSearchString.ToString.Trim)
            ' Cleared so the result holds only this search's rows; with several matches the loop
            ' leaves the last one in mint_ProfileID and logs a match for each.
            mobj_SourceTable_Profile.Clear()
            mobj_DestinationDataAdapter.Fill(mobj_SourceTable_Profile)
            If mobj_SourceTable_Profile.Rows.Count > 0 Then
                For Each dr_t As DataRow In mobj_SourceTable_Profile.Rows
                    mint_ProfileID = dr_t.Item("profileid")
                    mobj_Message.AddMessage("IND MATCH for " & strSearchString.ToString.Trim, StatusMessage.MessageType.Message)
                Next
            Else
                ' Only the first miss for a given string is added to the output text.
                If Not marl_NotFound.Contains(strSearchString) Then
                    mobj_OutputFileText.Append(vbNewLine & strSearchString)

                    marl_NotFound.Add(strSearchString)
                End If

            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Function


    ''' <summary>
    ''' Same lookup pattern for organisations, matched on uc1 instead of name; every miss is logged,
    ''' but only the first miss per string goes to the output text.
    ''' </summary>
    Public Function Get_ORGProfile(ByVal strSearchString As String)

        ' Any exception here is caught and dropped, so the caller gets no error and mint_ProfileID
        ' keeps its previous value.
        Try

            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where orgind = 1 and uc1 = @SearchString"
            mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
            mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@SearchString", strSearchString.ToString.Trim)
            mobj_SourceTable_Profile.Clear()
            mobj_DestinationDataAdapter.Fill(mobj_SourceTable_Profile)
            If mobj_SourceTable_Profile.Rows.Count > 0 Then
                For Each dr_t As DataRow In mobj_SourceTable_Profile.Rows
                    mint_ProfileID = dr_t.Item("profileid")
                    mobj_Message.AddMessage("ORG MATCH for " & strSearchString, StatusMessage.MessageType.Message)
                Next
            Else
                mobj_Message.AddMessage("NO MATCH for " & strSearchString, StatusMessage.MessageType.Message)
                If Not marl_NotFound.Contains(strSearchString) Then
                    mobj_OutputFileText.Append(vbNewLine & strSearchString)

                    marl_NotFound.Add(strSearchString)
                End If
            End If

        Catch ex As Exception


        End Try

    End Function

    ''' <summary>
    ''' Opens its own destination connection, reads all users and adds each to mhst_Users with the
    ''' trimmed username as key and usernum as value.
    ''' </summary>
    Public Function Fill_MHST_Users()

        Dim Conn As New SqlConnection(mstr_DestinationConnectionString)
        Conn.Open()
        Dim da As New SqlDataAdapter()

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Conn
        Dim dt As New DataTable()
        da.SelectCommand.CommandText = "select username, usernum from users"
        da.Fill(dt)
        For Each dr As DataRow In dt.Rows
            mhst_Users.Add(dr.Item("username").ToString.Trim, dr.Item("usernum"))
        Next

    End Function


End Class
