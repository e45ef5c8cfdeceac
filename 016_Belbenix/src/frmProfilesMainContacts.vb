' Partial form class, derived from WC_WindowsForm, that declares some of the form's
' designer-managed members: Xceed grid data cells and column-manager header cells for
' opportunity-style fields, an Excel export button, a SQL connection component, four flow-layout
' panels and a private integer profile ID; the WithEvents fields let methods in other parts of the
' class handle their events through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProfilesMainContacts
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each of these data cells belongs to the grid row template numbered 4 and holds one field per
    ''' row; because they are WithEvents, assigning a new cell to a field detaches the Handles-bound
    ''' handlers from the old cell and attaches them to the new one.
    ''' </summary>
    Friend WithEvents celldataRowTemplate4ActualAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Source As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Lost As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4LostDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4LostReason As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4Started As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4DateStarted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4CreatedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4LastChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate4LastChangeDate As Xceed.Grid.DataCell
    ''' <summary>
    ''' Group-by row for one of the form's grids; as a WithEvents field its events can be handled by
    ''' methods with Handles clauses.
    ''' </summary>
    Friend WithEvents GroupByRow8 As Xceed.Grid.GroupByRow
    ''' <summary>
    ''' Column-manager row whose header cells follow; the grid uses such a row to show the column
    ''' headers.
    ''' </summary>
    Friend WithEvents ColumnManagerRow6 As Xceed.Grid.ColumnManagerRow
    ''' <summary>
    ''' Each column-manager cell below is the header for one field, so a rename here must match the
    ''' Handles clauses and designer code that refer to it.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow6ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6WorkingWithASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ReferredByASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6UserName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6WorkingWithProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ReferredByProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Probability As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6EsitmatedClose As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6EstimatedAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Closed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ClosedDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Expired As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ExpireDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6ActualAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Source As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Lost As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6LostDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6LostReason As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6Started As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6DateStarted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6CreatedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6LastChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow6LastChangeDate As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Button whose Click handling, if any, is wired through this WithEvents field rather than
    ''' through AddHandler.
    ''' </summary>
    Friend WithEvents cmdExcelSalesOpportunity As System.Windows.Forms.Button
    ''' <summary>
    ''' SQL connection kept as a form field, so any code that uses it works through this one shared
    ''' instance.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The four panels are declared out of numeric order; their order here has no effect on layout.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel

#Region "DECLARATIONS"
    ''' <summary>
    ''' Profile ID for the form's state; as an Integer field it starts at zero until code assigns
    ''' it.
    ''' </summary>
    Private mint_ProfileID As Integer
#End Region
End Class
