' Copies document records from one SQL Server database into a typed web content table and hands
' that table to a conversion gateway for writing. Callers set both connection strings and then
' call InitializeConversion, which builds the connections, adapters and gateway from those
' strings. Only after that can they call RunConversion, which reads every qualifying source row,
' maps it to a new content row with fixed defaults, and passes the whole batch to the gateway in
' one call. Both tables are fields, so rows from an earlier run are still there on the next one.
Imports System.Data.SqlClient
Public Class _Conv_WebContent
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding the component to the container lets the container dispose it along with its other
    ''' members.
    ''' </summary>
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    ''' <summary>
    ''' Created in InitializeConversion from the destination string; RunConversion uses it for
    ''' IFNull on nullable source values and to receive the finished table.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceTable_WebContent As New DataTable
    Private mobj_DestTable_WebContent As New dsWebContent.WebContentDataTable

    Private mobj_SourceConnectionObject As SqlConnection
    Private mobj_SourceDataAdapter As SqlDataAdapter

    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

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
    ''' Both connection strings are read only here, so changing them later has no effect until this
    ''' runs again. RunConversion depends on the source adapter and gateway built here.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

            'connection object to connect to the source database
            mobj_SourceConnectionObject = New SqlConnection(mstr_SourceConnectionString)
            'initialize the data adapter 
            mobj_SourceDataAdapter = New SqlDataAdapter
            'store the connection object in the data adapter
            mobj_SourceDataAdapter.SelectCommand = New SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject

            ' The timeout is in seconds. This gives the documents query up to six minutes, because
            ' all file data is read in a single fill.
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

    ''' <summary>
    ''' There is no Try block, so any conversion or database error reaches the caller unchanged. The
    ''' gateway is called only after the whole loop, so a failure inside the loop passes nothing to
    ''' it.
    ''' </summary>
    Public Sub RunConversion()

        ' A row needs a positive ownercd that is not the single excluded value. Ordering by
        ' documentnum fixes the order in which rows enter the destination table.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from documents where ownercd > 0 and ownercd <> 1871 order by documentnum"
        ' Fill opens and closes the source connection itself, and it appends to any rows the table
        ' already holds.
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_WebContent)

        For Each dr As DataRow In mobj_SourceTable_WebContent.Rows

            If IsDBNull(dr("fileblob")) = False Then

                ' A null or blank documentnum is dropped before CInt sees it. Non-numeric text
                ' still makes CInt throw.
                If mobj_ConversionGateway.IFNull(dr("documentnum"), "").ToString.Trim <> "" Then

                    If CInt(dr("documentnum")) > 0 Then

                        Dim objContentRowData As dsWebContent.WebContentRow
                        objContentRowData = mobj_DestTable_WebContent.NewWebContentRow

                        objContentRowData.ProfileID = mobj_ConversionGateway.IFNull(dr("ownercd"), 0)
                        objContentRowData.ContentTitle = mobj_ConversionGateway.IFNull(dr("titletxt"), "").ToString.Trim
                        objContentRowData.ContentDescr = mobj_ConversionGateway.IFNull(dr("docdes"), "").ToString.Trim

                        ' The doctype is read here without IFNull. A null value becomes "" through
                        ' DBNull.ToString.
                        objContentRowData.ContentFormat = IIf(dr("doctype").ToString.Trim.StartsWith("L"), "Document", "Document")

                        ' A trimmed doctype starting with "L", such as "LTR", gives ".txt".
                        ' Anything else, including a null that IFNull turns into "", gives ".doc".
                        objContentRowData.FileType = IIf(mobj_ConversionGateway.IFNull(dr("doctype"), "").ToString.Trim.StartsWith("L"), ".txt", ".doc")
                        objContentRowData.ContentTypeID = 1
                        objContentRowData.ContentFile = dr("fileblob")
                        objContentRowData.HTML = ""
                        objContentRowData.Approved = True
                        objContentRowData.ApprovedBy = 0
                        ' A null timestamp falls back to the string "1/1/1900", which is converted
                        ' to the column's date type on assignment. The content date below does the
                        ' same.
                        objContentRowData.ApprovedDate = mobj_ConversionGateway.IFNull(dr("updatetms"), "1/1/1900")
                        objContentRowData.RestrictForMembersOnly = False
                        objContentRowData.RestrictForAffiliations = False
                        objContentRowData.MenuText = ""
                        objContentRowData.MetaKeywords = ""
                        objContentRowData.MetaDescription = ""
                        objContentRowData.PageTitle = ""
                        objContentRowData.ContentDate = mobj_ConversionGateway.IFNull(dr("docdate"), "1/1/1900")
                        objContentRowData.ChangedBy = "evrator conversion"
                        objContentRowData.RestrictedMessage = ""
                        objContentRowData.ShowRestrictedAsTeaser = False
                        objContentRowData.ReportDirectExport = False
                        objContentRowData.ReportDirectExportType = ""
                        objContentRowData.SQL = False
                        objContentRowData.SQLDirectExportType = ""
                        ' Date.Now is read twice, so the changed and created stamps can differ by
                        ' a few ticks.
                        objContentRowData.DateChanged = Date.Now
                        objContentRowData.DateCreated = Date.Now
                        mobj_DestTable_WebContent.Rows.Add(objContentRowData)
                    End If
                End If
            End If
        Next

        ' One call covers the whole batch, and it is made even when no row qualified.
        mobj_ConversionGateway.PopulateWebContentTable(mobj_DestTable_WebContent, False, False, Nothing)

    End Sub



End Class
