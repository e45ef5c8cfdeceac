' Loads three worksheets (web content, web menu and web content types) from a workbook through OLE
' DB straight into typed tables, and passes each table unchanged to the conversion gateway. No
' row-by-row mapping takes place, because Fill matches the worksheet columns to the typed tables'
' columns by name. Callers set the connection strings, call InitializeConversion and
' SetStatusMessage, then call RunConversion. The tables are created inside RunConversion, so each
' run starts from empty tables.
Option Strict Off
Option Explicit On

Imports PelleTro.dsWebContent
Imports PelleTro.dsWebMenu
Imports PelleTro.DsWebContentType
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class _Conv_OptimizedSite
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
    ''' Built from the destination connection string; all three tables go to this one gateway.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' The OLE DB adapter is reused for all three sheet reads by changing its CommandText between
    ''' Fill calls.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    Private mobj_DestConnectionObject As SqlConnection
    Private mobj_DestDataAdapter As SqlDataAdapter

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

            ' The source connection is left closed; each Fill opens and closes it.
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360


            mobj_DestConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestDataAdapter = New SqlDataAdapter

            mobj_DestDataAdapter.SelectCommand = New SqlCommand
            mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
            mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360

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

            ' These tables are local to this method, so a second RunConversion call carries over
            ' no rows from an earlier run.
            Dim mobj_SourceTable_WebContent As New WebContentDataTable
            Dim mobj_SourceTable_WebMenu As New WebMenuDataTable
            Dim mobj_SourceTable_WebContentType As New WebContentTypeDataTable

            ' The web content columns are listed by name, so only these columns are read from that
            ' sheet; the other two sheets are read whole with select *.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select contentid, contenttitle, contentdescr, contentformat, contenttypeid, html, profileid, expires, dateexpires, approved, approvedby, approveddate, restrictformembersonly, restrictforaffiliations, menutext, pagetitle, contentdate, changedby, datecreated, datechanged, showrestrictedasteaser, reportdirectexport, internal, startdate, roleid from [webcontent$]"
            ' Fill puts each result column into the typed table column of the same name. A sheet
            ' column with no matching typed column is added as a new column, which is Fill's
            ' default missing-schema behaviour.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_WebContent)
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [webmenu$]"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_WebMenu)
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [webcontenttype$]"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_WebContentType)

            ' The three tables are sent in this order; if one call throws, the calls before it
            ' have already been made and the rest are skipped.
            mobj_ConversionGateway.PopulateWebContentTable(mobj_SourceTable_WebContent, False, True, Nothing)
            mobj_ConversionGateway.PopulateWebMenuTable(mobj_SourceTable_WebMenu, False, True, Nothing)
            mobj_ConversionGateway.PopulateWebContentTypeTable(mobj_SourceTable_WebContentType, False, True, Nothing)

            ' Written only after all three gateway calls have returned.
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' Wraps the innermost exception's full text, stack trace included, as the message of a
            ' plain Exception.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

#End Region

End Class
