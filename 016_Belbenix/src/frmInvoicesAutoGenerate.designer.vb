Partial Class frmInvoicesAutoGenerate
    Inherits WC_WindowsForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEventID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddAnchorMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPreviewInvoices As System.Windows.Forms.Button
    Friend WithEvents txtCreationBatchNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents daBillingsAndProfiles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsBillingsAndProfiles1 As Belbenix.dsBillingsAndProfiles
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents dsBillManually As System.Data.DataSet
    Friend WithEvents Tab As System.Data.DataTable
    Friend WithEvents DsBillManually1 As Belbenix.dsBillingsAndProfiles
    Friend WithEvents dsAutoInvoiceGeneration1 As Belbenix.dsBillingsAndProfiles
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dteInvoiceDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtApplyYear As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents DsRevenueItemPickList1 As Belbenix.dsRevenueItemPickList
    Friend WithEvents daRevenueItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents colBillingID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillingID As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colAnchorMonth As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AnchorMonth As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AnchorMonth As Xceed.Grid.DataCell
    Friend WithEvents colAnchorDay As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AnchorDay As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AnchorDay As Xceed.Grid.DataCell
    Friend WithEvents colStartingYear As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1StartingYear As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1StartingYear As Xceed.Grid.DataCell
    Friend WithEvents colRevenueItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents colQuantity As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Quantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Quantity As Xceed.Grid.DataCell
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UnitPrice As Xceed.Grid.DataCell
    Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BasePrice As Xceed.Grid.ColumnManagerCell

End Class
