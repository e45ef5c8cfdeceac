' Writes count reports, built from XML exports, into a shared StatusMessage log.
' SourceConnectionString is used as a folder path, and each report appends a file name to it and
' loads that file with DataSet.ReadXml. The caller sets both connection strings, calls
' InitializeConversion to create the gateway, passes the log in through SetStatusMessage and then
' calls RunConversion. RunConversion writes a start line, runs StatusCodes and writes an end line.
' AddressTypes, TraceTypes and REPUSRFK follow the same pattern of filtering a DataView and
' logging counts.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class _Conv_XML_Membee_Codes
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
        components = New System.ComponentModel.Container()
    End Sub

#End Region
#Region "Properties"
    ''' <summary>
    ''' Created in InitializeConversion. StatusCodes calls its IFNull on each org row, so
    ''' RunConversion fails with a null reference if InitializeConversion has not run first and
    ''' imorg.xml has rows.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' Treated as a folder and not as a connection string: names such as "\imorgsta.xml" are
    ''' appended to it directly.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    Private mobj_SourceTable_Profiles As New DataTable
    Private mobj_SourceTable_JoinDates As New DataTable
    Private mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable

    ''' <summary>
    ''' Supplied by the caller and shared with it. It must be set through SetStatusMessage before
    ''' RunConversion, because every report method writes to it without checking.
    ''' </summary>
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
#End Region
#Region "Conversion Functions"
    ''' <summary>
    ''' Builds the SQL connection, adapter and gateway from DestinationConnectionString, so that
    ''' property must be set first. Nothing is opened here, and the select command gets a 360-second
    ''' timeout.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch l_exception As Exception
            Throw l_exception
        End Try
    End Sub
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
    ''' <summary>
    ''' An exception from StatusCodes propagates out, so the log then holds the start line and
    ''' partial counts but no "Conversion Completed" line.
    ''' </summary>
    Public Sub RunConversion()
        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)
        StatusCodes()
        mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
    End Sub
    ''' <summary>
    ''' For each status row in imorgsta.xml, counts the active orgs of type T in imorg.xml whose
    ''' org_ostfk equals that status's ost_pk, and logs the count. It then logs the number and name
    ''' of the first such org.
    ''' </summary>
    Private Sub StatusCodes()

        mobj_Message.AddMessage("Status Counts", StatusMessage.MessageType.Message)

        Dim LDS_imorgsta As New DataSet
        LDS_imorgsta.ReadXml(mstr_SourceConnectionString & "\imorgsta.xml")
        ' Throws if ReadXml loaded no table, so the loop below can safely index Tables(0).
        If LDS_imorgsta.Tables.Count = 0 Then Throw New Exception("No IMORGSTA data found.")

        For Each ldr_status As DataRow In LDS_imorgsta.Tables(0).Rows

            ' Each status pass reloads imorg.xml, so each pass gets a fresh DataView whose Sort
            ' and RowFilter are set for this status only.
            Dim LDS_imorg As New DataSet
            LDS_imorg.ReadXml(mstr_SourceConnectionString & "\imorg.xml")
            Dim ldv_imorg As DataView = LDS_imorg.Tables(0).DefaultView

            Dim li_ostfk As Integer = ldr_status.Item("ost_pk")
            Dim lstr_ostfk_name As String = ldr_status.Item("ost_name").ToString.Trim

            ldv_imorg.Sort = " org_ostfk"
            ' isnull(org_ostfk,0) counts orgs with no status key under key 0. For example, with
            ' ost_pk 3 the filter ends in "= 3".
            ldv_imorg.RowFilter = " org_active = 'Y' and org_type = 'T' and isnull((org_ostfk),0) = " & li_ostfk
            Dim li_count As Integer = ldv_imorg.Count

            mobj_Message.AddMessage("ostfk " & li_ostfk.ToString & " " & lstr_ostfk_name & ":  Count = " & li_count, StatusMessage.MessageType.Message)

            Dim lstr_org_num As String = ""
            Dim lstr_org_name As String = ""
            ' Starts at 0 and becomes li_ostfk after the first match; because li_ostfk does not
            ' change inside the loop, at most one org is logged per status. For ost_pk 5, the
            ' first matching row is logged, prev becomes 5, and every later row fails the first
            ' test. When ost_pk is 0, the first test is false from the start, so no org is logged
            ' for that status.
            Dim li_ostfk_prev As Integer = 0
            For Each ldr_imorg As DataRow In LDS_imorg.Tables(0).Rows
                ' VB's And evaluates every operand, so IFNull and the column lookups run on each
                ' row even after the one match has been logged. The conditions mirror the
                ' RowFilter above, with a null org_ostfk taken as 0.
                If li_ostfk <> li_ostfk_prev _
                    And mobj_ConversionGateway.IFNull(ldr_imorg.Item("org_ostfk"), 0) = li_ostfk _
                    And ldr_imorg.Item("org_type") = "T" _
                    And ldr_imorg.Item("org_active") = "Y" Then

                    lstr_org_num = ldr_imorg.Item("org_number").ToString.Trim
                    lstr_org_name = ldr_imorg.Item("org_name").ToString.Trim

                    mobj_Message.AddMessage("org_num " & lstr_org_num _
                                      & " org_name " & lstr_org_name _
                                      , StatusMessage.MessageType.Message)
                    li_ostfk_prev = li_ostfk
                End If
            Next
        Next

        mobj_Message.AddMessage("----------------------------------------------------", StatusMessage.MessageType.Message)

    End Sub

    ''' <summary>
    ''' For each type row in imaddad1type.xml, counts the active rows of imaddad1.xml whose
    ''' ad1_at1fk equals at1_pk. No null substitution is done here, so rows with a null ad1_at1fk
    ''' match no type.
    ''' </summary>
    Private Sub AddressTypes()

        mobj_Message.AddMessage("Address Type Counts", StatusMessage.MessageType.Message)

        Dim LDS_imaddad1type As New DataSet
        LDS_imaddad1type.ReadXml(mstr_SourceConnectionString & "\imaddad1type.xml")
        For Each ldr_atype As DataRow In LDS_imaddad1type.Tables(0).Rows
            Dim LDS_imaddad1 As New DataSet
            LDS_imaddad1.ReadXml(mstr_SourceConnectionString & "\imaddad1.xml")
            Dim ldv_imaddad1 As DataView = LDS_imaddad1.Tables(0).DefaultView

            ' The implicit conversion of the item to Integer throws if at1_pk is null or not
            ' numeric.
            Dim li_at1fk As Integer = ldr_atype.Item("at1_pk")


            ldv_imaddad1.Sort = " ad1_at1fk"
            ldv_imaddad1.RowFilter = " ad1_active = 'Y' and ad1_at1fk = " & li_at1fk
            Dim li_count As Integer = ldv_imaddad1.Count

            mobj_Message.AddMessage("at1fk " & li_at1fk & " " & ldr_atype.Item("at1_name") & ":  Count = " & li_count _
                                    , StatusMessage.MessageType.Message)
        Next
        mobj_Message.AddMessage("----------------------------------------------------", StatusMessage.MessageType.Message)


    End Sub

    Private Sub TraceTypes()

        mobj_Message.AddMessage("TCETYP Counts", StatusMessage.MessageType.Message)

        Dim LDS_imtce As New DataSet
        LDS_imtce.ReadXml(mstr_SourceConnectionString & "\imtce.xml")
        Dim ldv_imtce As DataView = LDS_imtce.Tables(0).DefaultView

        ' The two increments add 10 per pass, so the counts cover tctfk 10, 20, 30, 40 and 50. The
        ' loop stops once the value reaches 60.
        Dim li_tctfk As Integer = 10

        Do
            ldv_imtce.Sort = " tce_tctfk"
            ldv_imtce.RowFilter = " tce_active = 'Y' and tce_tctfk = " & li_tctfk
            Dim li_count As Integer = ldv_imtce.Count
            mobj_Message.AddMessage("tctfk " & li_tctfk & " " & li_count, StatusMessage.MessageType.Message)
            li_tctfk += 9
            li_tctfk += 1
        Loop While li_tctfk <= 50
        mobj_Message.AddMessage("----------------------------------------------------", StatusMessage.MessageType.Message)


        mobj_Message.AddMessage("TCECTP Counts", StatusMessage.MessageType.Message)
        ' One step per pass, from 25 through 49 inclusive, giving 25 count lines.
        Dim li_tccfk As Integer = 25
        Do
            ldv_imtce.Sort = " tce_tccfk"
            ldv_imtce.RowFilter = " tce_active = 'Y' and tce_tccfk = " & li_tccfk
            Dim li_count As Integer = ldv_imtce.Count
            mobj_Message.AddMessage("tccfk " & li_tccfk & " " & li_count, StatusMessage.MessageType.Message)
            li_tccfk += 1
        Loop While li_tccfk <= 49
        mobj_Message.AddMessage("----------------------------------------------------", StatusMessage.MessageType.Message)


        mobj_Message.AddMessage("TCE Distinct Status", StatusMessage.MessageType.Message)
        Dim lstr_status As String = ""

        ' Sorting by tce_status puts equal statuses next to each other, so comparing each trimmed
        ' value with the previous one logs each distinct status once. Because the starting value
        ' is "", leading rows whose trimmed status is empty are not logged.
        ldv_imtce.Sort = " tce_status"
        ldv_imtce.RowFilter = " tce_active = 'Y'"
        For Each ldrv_tce As DataRowView In ldv_imtce
            If ldrv_tce.Item("tce_status").ToString.Trim <> lstr_status Then
                mobj_Message.AddMessage("tce_status " & ldrv_tce.Item("tce_status").ToString.Trim, StatusMessage.MessageType.Message)
                lstr_status = ldrv_tce.Item("tce_status").ToString.Trim
            End If
        Next

        mobj_Message.AddMessage("----------------------------------------------------", StatusMessage.MessageType.Message)

    End Sub
    ''' <summary>
    ''' For each user row in imusys.xml, counts the active orgs of type T whose org_repusrfk equals
    ''' usr_pk, and labels the line with usr_lanid.
    ''' </summary>
    Private Sub REPUSRFK()

        mobj_Message.AddMessage("REPUSRFK Counts", StatusMessage.MessageType.Message)

        Dim LDS_imusys As New DataSet
        LDS_imusys.ReadXml(mstr_SourceConnectionString & "\imusys.xml")
        For Each ldr_repusr As DataRow In LDS_imusys.Tables(0).Rows
            ' imorg.xml is reloaded on every user pass, the same way as in StatusCodes.
            Dim LDS_imorg As New DataSet
            LDS_imorg.ReadXml(mstr_SourceConnectionString & "\imorg.xml")
            Dim ldv_imorg As DataView = LDS_imorg.Tables(0).DefaultView

            ' The implicit conversion to Integer throws if usr_pk is null or not numeric.
            Dim li_repusrfk As Integer = ldr_repusr.Item("usr_pk")


            ldv_imorg.Sort = " org_repusrfk"
            ldv_imorg.RowFilter = " org_active = 'Y' and org_type = 'T' and org_repusrfk = " & li_repusrfk
            Dim li_count As Integer = ldv_imorg.Count

            mobj_Message.AddMessage("repusrfk " & li_repusrfk & " " & ldr_repusr.Item("usr_lanid") & ":  Count " _
                                    & li_count, StatusMessage.MessageType.Message)
        Next
        mobj_Message.AddMessage("----------------------------------------------------", StatusMessage.MessageType.Message)

    End Sub

#End Region

End Class
