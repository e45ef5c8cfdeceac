' Declares a form's per-instance state and the Xceed grid parts it uses: one grid control, a
' group-by row, a column manager row and a data row template. Each grid column appears as a pair,
' a header cell on the column manager row and a data cell on the template, sharing the same name
' suffix. The constructor builds the designer controls first. Dispose releases the component
' container only on an explicit dispose and then always hands off to the base form.
Partial Public Class frmRevenueItemCodes
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Item number, starting at 0 until something assigns it.
    ''' </summary>
    Dim mint_ItemNum As Integer = 0
    ''' <summary>
    ''' Untyped ArrayList, so elements are Object and need casting when read; it starts empty for
    ''' each form instance.
    ''' </summary>
    Dim mary_AssignedTaxItems As ArrayList = New ArrayList
    ''' <summary>
    ''' Both load flags start False at construction.
    ''' </summary>
    Dim mbol_InitialLoad As Boolean = False
    Private mbol_IntacctRemoteDataLoaded As Boolean = False
    ''' <summary>
    ''' Maps an integer id to a list of QuickBooks Online class DTOs; it is created empty at
    ''' construction, so the map itself is never Nothing unless reassigned.
    ''' </summary>
    Private mdct_QboClassesByAcctPkgId As Dictionary(Of Integer, List(Of TeltaTia.QuickBooksOnline.Dto.ClassDto)) = New Dictionary(Of Integer, List(Of TeltaTia.QuickBooksOnline.Dto.ClassDto))
    ''' <summary>
    ''' Holds a count of seconds as a Long, starting at 0.
    ''' </summary>
    Private mbol_ShowedLastIntacctErrorSeconds As Long = 0

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before any other
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; the finalizer path passes
        ' False and skips them.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs whatever the flag, so the base form's own cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets methods attach to these grid parts' events through Handles clauses.
    ''' </summary>
    Private WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1UnitPrice As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1BasePrice As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1BasePrice As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1FlatFee As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1FlatFee As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Taxable As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Taxable As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DuesType As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DuesType As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1GLAccountNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1GLAccountNum As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1NormalBalance As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1NormalBalance As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DeferredRevenue As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DeferredRevenue As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DebitAccount As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DebitAccount As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1CreditAccount As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1CreditAccount As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1CashBasis As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1CashBasis As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaxType As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaxType As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaxPercent As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaxPercent As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaxFlatAmount As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaxFlatAmount As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Pledge As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Pledge As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Inactive As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Inactive As Xceed.Grid.DataCell
    ''' <summary>
    ''' The grid control that hosts the rows and cells declared above.
    ''' </summary>
    Private WithEvents dgCodes As Xceed.Grid.GridControl
End Class
