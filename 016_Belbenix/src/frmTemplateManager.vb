' Declares the controls and data objects of a Windows Forms form as fields, and contains no
' methods. The class is Partial, so the compiler merges these fields with every other declaration
' of frmTemplateManager into one class. Most fields are declared WithEvents, which lets methods
' elsewhere in the class handle their events through Handles clauses. The controls include menu
' items, tab pages, labels, a picture box and an Xceed grid, and the data objects include a
' System.Data DataSet with its table and columns. The two fields at the end are plain references
' rather than WithEvents fields.
Imports TeltaTia
Imports SyvaLio.FileSystem
Imports System.IO
Imports System.Runtime.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTemplateManager
  Inherits WC_WindowsForm

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' Each menu item is its own WithEvents field. A Handles clause binds to the field by name, so
  ''' renaming or removing one of these fields breaks any handler that names it.
  ''' </summary>
  Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
  Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
  Friend WithEvents tpTreeView As System.Windows.Forms.TabPage
  Friend WithEvents tpWebFiles As System.Windows.Forms.TabPage
  Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
  Friend WithEvents picImage As System.Windows.Forms.PictureBox
  Friend WithEvents ContextMenu5 As System.Windows.Forms.ContextMenu
  Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
  Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents tpGridView As System.Windows.Forms.TabPage
  ''' <summary>
  ''' The grid and its column and cell fields come from the Xceed.Grid namespace. They are different
  ''' types from the System.Data objects declared below, even where the type names look alike.
  ''' </summary>
  Friend WithEvents dgWebMenu As Xceed.Grid.GridControl
  Friend WithEvents colMenuID As Xceed.Grid.DataBoundColumn
  Friend WithEvents colMenuText As Xceed.Grid.DataBoundColumn
  Friend WithEvents colContentTitle As Xceed.Grid.DataBoundColumn
  Friend WithEvents colNavigateURL As Xceed.Grid.DataBoundColumn
  ''' <summary>
  ''' This DataRow is Xceed.Grid.DataRow, not System.Data.DataRow. Code that uses it must not mix it
  ''' up with rows of the DataTable declared below.
  ''' </summary>
  Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
  Friend WithEvents celldataRowTemplate1MenuID As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1MenuText As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1ContentTitle As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1NavigateURL As Xceed.Grid.DataCell
  ''' <summary>
  ''' These are ADO.NET types, distinct from the Xceed grid types above. The DataColumn fields are
  ''' System.Data columns, while the grid's columns use Xceed.Grid.DataBoundColumn.
  ''' </summary>
  Friend WithEvents dsWebMenu As System.Data.DataSet
  Friend WithEvents DataTable2 As System.Data.DataTable
  Friend WithEvents DataColumn5 As System.Data.DataColumn
  Friend WithEvents DataColumn6 As System.Data.DataColumn
  Friend WithEvents DataColumn7 As System.Data.DataColumn
  Friend WithEvents DataColumn8 As System.Data.DataColumn
  ''' <summary>
  ''' GroupByRow and ColumnManagerRow are Xceed grid row types. They are declared apart from the
  ''' data row template and its cells.
  ''' </summary>
  Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
  Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
  Friend WithEvents cellColumnManagerRow1MenuID As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1MenuText As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1ContentTitle As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1NavigateURL As Xceed.Grid.ColumnManagerCell
  Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
  Friend WithEvents DataColumn10 As System.Data.DataColumn
  Friend WithEvents DataColumn11 As System.Data.DataColumn
  Friend WithEvents DataColumn12 As System.Data.DataColumn
  Friend WithEvents DataColumn13 As System.Data.DataColumn
  Friend WithEvents DataColumn14 As System.Data.DataColumn
  Friend WithEvents DataColumn15 As System.Data.DataColumn
  Friend WithEvents DataColumn16 As System.Data.DataColumn
  ''' <summary>
  ''' These DataBoundColumn fields, with their matching DataCell fields below, are declared after
  ''' the first four grid columns.
  ''' </summary>
  Friend WithEvents colContentType As Xceed.Grid.DataBoundColumn
  Friend WithEvents colContentFormat As Xceed.Grid.DataBoundColumn
  Friend WithEvents colStatus As Xceed.Grid.DataBoundColumn
  Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
  Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
  Friend WithEvents colApproved As Xceed.Grid.DataBoundColumn
  Friend WithEvents celldataRowTemplate1ContentType As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1ContentFormat As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Status As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
  Friend WithEvents celldataRowTemplate1Approved As Xceed.Grid.DataCell
  Friend WithEvents cellColumnManagerRow1ContentType As Xceed.Grid.ColumnManagerCell
  Friend WithEvents cellColumnManagerRow1ContentFormat As Xceed.Grid.ColumnManagerCell
  ''' <summary>
  ''' These menu items follow the same WithEvents pattern as the earlier ones, so the same renaming
  ''' caution applies.
  ''' </summary>
  Friend WithEvents MenuItem131 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem132 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem133 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem134 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem135 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem136 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem137 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem138 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem139 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem140 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem141 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem142 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem143 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem144 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem145 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem146 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem147 As System.Windows.Forms.MenuItem

  ''' <summary>
  ''' In a class, Dim at field level means Private. Because this field is not WithEvents, no Handles
  ''' clause can name it. It holds Nothing until some code assigns it.
  ''' </summary>
  Dim mobj_ContentImageMenuItem As MenuItem

  ''' <summary>
  ''' This field is likewise Private and not WithEvents. It stays Nothing until assigned, so any
  ''' code that reads it before assignment gets a null reference.
  ''' </summary>
  Dim mobj_TextBoxToReceiveHTML As RichTextBox

End Class
