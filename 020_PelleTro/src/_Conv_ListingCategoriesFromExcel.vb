' Turns the distinct, non-empty subcategory names on an Excel sheet into listing category rows and
' submits them to the conversion gateway in one call. Set both connection strings, call
' InitializeConversion, pass a StatusMessage through SetStatusMessage, then call RunConversion.
' The destination string is used only to construct the gateway. The source and result tables are
' locals of RunConversion, so each run starts from empty tables.
Imports BraraLin
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class _Conv_ListingCategoriesFromExcel
    Inherits System.ComponentModel.Component
    Dim mobj_ConversionGateway As Belbenix_Conversion
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    Dim mobj_SourceConnectionObject As OleDbConnection
    Dim mobj_SourceDataAdapter As OleDbDataAdapter

    Dim mobj_Message As StatusMessage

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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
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

    ''' <summary>
    ''' Creates the OLE DB source objects and the gateway from the current strings; no connection is
    ''' opened here.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch eEX As Exception
            Throw eEX
        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Requires InitializeConversion and SetStatusMessage first; any failure is rethrown as a plain
    ''' Exception carrying the innermost exception's text.
    ''' </summary>
    Public Sub RunConversion()
        Try

            Dim dt_ListingCategory As New DataTable
            Dim dt_ListingCategory_Dest As New dsListingCategory.ListingCategoryDataTable

            ' DISTINCT compares the untrimmed values, so " Bakery" and "Bakery" both come back and
            ' both become "Bakery" after the Trim below.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct subcategory from [listingsubcategory$] where subcategory <> ''"


            ' Fill opens and closes the source connection on its own.
            mobj_SourceDataAdapter.Fill(dt_ListingCategory)
            For Each row As DataRow In dt_ListingCategory.Rows

                Dim row_ListingCategory As dsListingCategory.ListingCategoryRow
                row_ListingCategory = dt_ListingCategory_Dest.NewListingCategoryRow
                ' The trimmed name fills both Category and Descr.
                row_ListingCategory.Category = row.Item("subcategory").ToString.Trim
                row_ListingCategory.Descr = row_ListingCategory.Category
                row_ListingCategory.DateChanged = Date.Now
                row_ListingCategory.DateCreated = Date.Now
                ' Marks the rows as written by this conversion.
                row_ListingCategory.ChangedBy = "wc conversion"
                dt_ListingCategory_Dest.Rows.Add(row_ListingCategory)
            Next

            ' Called even when the sheet gives no rows, in which case an empty table is passed.
            mobj_ConversionGateway.PopulateListingCategoryTable(dt_ListingCategory_Dest, True, False, True, Nothing)
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch Ex As Exception
            Throw New Exception(Ex.GetBaseException.ToString)
        End Try
    End Sub

End Class
