' Reads an XML file of organizations from a folder, filters its first table through a DataView,
' and reports each matching organization's number and name through the status object. Nothing is
' written by RunConversion. Callers set SourceConnectionString to the folder that holds imorg.xml
' and call SetStatusMessage before RunConversion. InitializeConversion prepares a SQL Server
' adapter and the gateway against the destination string, but RunConversion reads only the XML
' file and the status object.
Imports System.ComponentModel
Imports PelleTro.Belbenix_Conversion
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class _Conv_XML_MembeeReader
	Inherits Component

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	Private mstr_SourceConnectionString As String = ""
	Private mstr_DestinationConnectionString As String = ""
	Dim mobj_ConversionGateway As Belbenix_Conversion
	Dim mobj_SourceConnectionObject As OleDbConnection
	Dim mobj_SourceDataAdapter As OleDbDataAdapter
	Dim mobj_DestinationConnectionObject As SqlConnection
	Dim mobj_DestinationDataAdapter As SqlDataAdapter
	Dim mobj_SourceTable_Profiles As New DataTable
	Dim mobj_SourceTable_JoinDates As New DataTable
	Dim mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable
	Dim mobj_Message As StatusMessage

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

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		components = New System.ComponentModel.Container()
	End Sub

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
	''' This creates an unopened SqlConnection and an adapter whose select command times out after
	''' 360 seconds.
	''' </summary>
	Public Sub InitializeConversion()
		Try
			mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
			mobj_DestinationDataAdapter = New SqlDataAdapter
			mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
			mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
			mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
			mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
		Catch e As Exception
			Throw e
		End Try
	End Sub

	Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
		mobj_Message = StatusMessage
	End Sub


	Public Sub RunConversion()

		mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess().Id, StatusMessage.MessageType.Message)
		Dim ds As New System.Data.DataSet
		' The source string is used as a directory path, and InferSchema builds the tables from
		' the XML structure itself.
		ds.ReadXml(mstr_SourceConnectionString & "\imorg.xml", XmlReadMode.InferSchema)

		Dim dv As DataView = ds.Tables(0).DefaultView


		' Only rows matching all four conditions are listed. The text comparisons are exact, so
		' 'y' does not match 'Y'.
		dv.RowFilter = " org_active = 'Y' and org_type = 'T' and org_ostfk = 42 and org_pk > 0"

		For Each drv As DataRowView In dv
			mobj_Message.AddMessage(drv("org_number").ToString.Trim & " " & drv("org_name").ToString.Trim, StatusMessage.MessageType.Message)
		Next

		mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
	End Sub


End Class
