' Rebuilds listing categories from an Excel sheet, keeping each sheet row's own category id, and
' submits them through the conversion gateway. Set both connection strings, call
' InitializeConversion, pass a StatusMessage through SetStatusMessage, then call RunConversion,
' which runs AddListingCategory. AddListingCategory fills the destination category table, a field
' that GetSourceCategoryID later searches to map a category name back to its id. Lookups therefore
' return 0 until a run has filled that table.
Imports BraraLin
Imports System.Data
Imports System.Data.OleDb

Public Class _Conv_ListingsFromExcel
    Inherits System.ComponentModel.Component
    Dim mobj_ConversionGateway As Belbenix_Conversion
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    Dim mobj_SourceConnectionObject As OleDbConnection
    Dim mobj_SourceDataAdapter As OleDbDataAdapter

    Dim mobj_SourceTable_ListingCategory As New DataTable
    ''' <summary>
    ''' Converted categories; kept as a field so GetSourceCategoryID can search it after
    ''' RunConversion.
    ''' </summary>
    Dim mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable

    Dim mobj_SourceTable_Listing As New DataTable
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable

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
    ''' Builds the source objects and the gateway from the current strings without opening a
    ''' connection, so the properties must be set first.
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
    ''' Runs only the category step; any error is rethrown as a plain Exception carrying the
    ''' innermost exception's text.
    ''' </summary>
    Public Sub RunConversion()
        Try
            Call AddListingCategory()
        Catch Ex As Exception
            Throw New Exception(Ex.GetBaseException.ToString)
        End Try

    End Sub

    Private Sub AddListingCategory()
        ' Only sheet rows with a positive categoryid are read.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [sheet1$] where [categoryid] > 0"
        ' Clearing the source table makes a repeat call read the sheet afresh instead of
        ' appending. The destination table is not cleared, so rows from an earlier call stay in
        ' it.
        mobj_SourceTable_ListingCategory.Clear()
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)

        For Each cat As DataRow In mobj_SourceTable_ListingCategory.Rows

            ' Rows whose category is blank after trimming are skipped, even when their id is
            ' positive.
            If cat("category").ToString.Trim <> "" Then
                Dim row_ListingCat As dsListingCategory.ListingCategoryRow
                row_ListingCat = mobj_DestTable_ListingCategory.NewListingCategoryRow
                ' The sheet's id is copied, which is what lets GetSourceCategoryID return source
                ' ids.
                row_ListingCat.CategoryID = CInt(cat("categoryid"))
                row_ListingCat.Category = cat("category").ToString.Trim
                row_ListingCat.Descr = cat("descr").ToString.Trim
                row_ListingCat.Keywords = cat("keywords").ToString.Trim
                row_ListingCat.SICCode = cat("siccode").ToString.Trim
                row_ListingCat.NAICSCode = cat("naicscode").ToString.Trim
                row_ListingCat.OtherCode1 = cat("othercode1").ToString.Trim
                row_ListingCat.OtherCode1 = cat("othercode2").ToString.Trim
                row_ListingCat.RedirectToURL = cat("redirecttourl").ToString.Trim
                row_ListingCat.Expires = False
                row_ListingCat.DateExpires = Date.Now
                ' CInt throws on a blank or non-numeric standardcategoryid, which ends the run
                ' through RunConversion's Catch.
                row_ListingCat.StandardCategoryID = CInt(cat("standardcategoryid"))
                row_ListingCat.DateChanged = Date.Now
                row_ListingCat.DateCreated = Date.Now
                row_ListingCat.ChangedBy = "restored by wc conversion"
                mobj_DestTable_ListingCategory.Rows.Add(row_ListingCat)
            End If
        Next

        ' Submits all built rows in one call, even when none were built.
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, False, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Searches the converted categories case-insensitively, in table order. The table values are
    ''' trimmed but strCategory is not, so "bakery" matches "Bakery" while " bakery" does not. With
    ''' no match, or before a run, it returns 0, the Integer default. A Nothing argument throws, and
    ''' the error is rethrown wrapped.
    ''' </summary>
    Public Function GetSourceCategoryID(ByVal strCategory As String) As Integer
        Try
            Dim intCategoryID As Integer
            Dim intRowCtr As Integer
            For intRowCtr = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
                If strCategory.ToUpper = mobj_DestTable_ListingCategory.Rows(intRowCtr).Item("category").ToString.Trim.ToUpper Then
                    intCategoryID = CInt(mobj_DestTable_ListingCategory.Rows(intRowCtr).Item("categoryid"))
                    ' The first matching row wins when a name appears more than once.
                    Exit For
                End If
            Next
            Return intCategoryID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function
End Class
