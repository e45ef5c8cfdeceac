' Logs every invoice number that appears more than once among the type-A rows of imtra.xml. Like
' the codes report, it reads the file from the folder held in SourceConnectionString and writes to
' a StatusMessage passed in through SetStatusMessage. InitializeConversion builds SQL objects and
' a gateway from DestinationConnectionString, but RunConversion reads only the XML file and the
' log.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class _Conv_XML_Membee_Dupe_Invoices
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
    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' Used as a folder path: "\imtra.xml" is appended to it directly.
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
    ''' Must be set through SetStatusMessage before RunConversion, because RunConversion writes to
    ''' it without checking.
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
    ''' Creates the connection, the adapter and the gateway without opening anything;
    ''' DestinationConnectionString must be set before this call.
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
    ''' An exception while reading or scanning the file skips the "Conversion Completed" line.
    ''' </summary>
    Public Sub RunConversion()
        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)
        Dim LDS_imtra As New DataSet
        LDS_imtra.ReadXml(mstr_SourceConnectionString & "\imtra.xml")

        ' Tables(0) assumes ReadXml loaded at least one table from imtra.xml.
        Dim ldv_imtra As DataView = LDS_imtra.Tables(0).DefaultView
        ' Only rows with transaction type A are checked. Sorting by tra_number groups repeats
        ' together in the log, but detection itself uses the list of all numbers seen so far.
        ldv_imtra.RowFilter = " tra_trttypefk = 'A'"
        ldv_imtra.Sort = "tra_number"
        ' Contains compares with Equals, so "001" and "1" count as different numbers when the
        ' column holds strings.
        Dim lal_tra As New ArrayList
        For Each ldrv_tra As DataRowView In ldv_imtra
            ' Each occurrence after the first is logged. For example, the numbers 100, 100, 100,
            ' 200 produce two "DUPE:  100" lines and none for 200.
            If lal_tra.Contains(ldrv_tra.Item("tra_number")) Then
                mobj_Message.AddMessage("DUPE:  " & ldrv_tra.Item("tra_number"), StatusMessage.MessageType.Message)
            End If
            ' Every number is added, repeats included, so a third occurrence is still found and
            ' logged.
            lal_tra.Add(ldrv_tra.Item("tra_number"))
        Next

        mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
    End Sub

#End Region

End Class
