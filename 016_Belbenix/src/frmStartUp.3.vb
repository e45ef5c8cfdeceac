' Holds, in one part of the startup form class, the cell fields for a task grid: each column gets
' a ColumnManagerCell, the header cell in the column manager row, and a DataCell in the data row
' template. The two cells of a column are separate objects, so a change to one, such as a caption
' or a format, does not carry over to the other. Every field is WithEvents, so a handler declared
' with Handles on one of them is attached when an object is assigned to the field and detached
' when the field is overwritten or set to Nothing. Until then each field is Nothing, and using it
' throws a NullReferenceException.
Partial Public Class frmStartUp
    Inherits WC_WindowsForm
#Region "Grid Column Definitions"
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1AssignedByUserNum5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' A DataCell in the row template is not the cell of any one row; the grid copies the template
    ''' for each data row it builds, so settings made on this cell act as the column's defaults for
    ''' every row made from it.
    ''' </summary>
    Private WithEvents celldataRowTemplate1AssignedByUserNum5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1AssignedByUsername5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' The header and template cells of a column are declared side by side, with the same column
    ''' name between prefix and suffix; renaming a column means renaming both fields and every
    ''' Handles clause that names them, or those clauses no longer compile.
    ''' </summary>
    Private WithEvents celldataRowTemplate1AssignedByUsername5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ProfileName5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileName5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ProjectName5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectName5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1TaskId5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Assigning a new object to a WithEvents field, for instance to rebuild a column, moves its
    ''' Handles-bound handlers to the new cell, so events raised by the old cell are no longer
    ''' received through this field.
    ''' </summary>
    Private WithEvents celldataRowTemplate1TaskId5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Descr5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Descr5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1UserNum5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1UserNum5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Priority5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Priority5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1MustConfirm5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1MustConfirm5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Confirmed5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Confirmed5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ConfirmedDate5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' A WithEvents field refers to one object at a time, so each field here tracks exactly one
    ''' header cell or one template cell, never the per-row copies the grid makes from the template.
    ''' </summary>
    Private WithEvents celldataRowTemplate1ConfirmedDate5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ConfirmedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedBy5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
#End Region

#Region "Grid Column Definitions"
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1TaskType5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Regions only fold code in the editor; splitting the fields into two regions with the same
    ''' name changes neither their declaration nor how their events bind.
    ''' </summary>
    Private WithEvents celldataRowTemplate1TaskType5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1DateCreated5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateCreated5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1DateChanged5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateChanged5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ChangedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ChangedBy5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1DateDue5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateDue5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ReminderFlag5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ReminderFlag5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Reminder5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Reminder5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Started5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Started5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1DateStarted5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateStarted5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1StartedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1StartedBy5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Closed5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Closed5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1DateClosed5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateClosed5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ClosedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ClosedBy5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1GlobalTask5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Declaring the field creates no cell; it stays Nothing until an object is assigned, and a
    ''' cell shows in the grid only once it belongs to the column manager row or the template.
    ''' </summary>
    Private WithEvents celldataRowTemplate1GlobalTask5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ContactID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ContactID5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ProfileID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileID5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Notes5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Notes5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1ProjectID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectID5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1Hours5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Hours5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1IsPublic5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1IsPublic5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1AssignedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedBy5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
    Private WithEvents cellColumnManagerRow1DateAssigned5 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' The final pair closes the second region; a new column needs both a header field and a
    ''' template field here with the same suffix, so that each column keeps exactly one header cell
    ''' and one template cell.
    ''' </summary>
    Private WithEvents celldataRowTemplate1DateAssigned5 As Xceed.Grid.DataCell
    '----------------------------------------------------------------------
#End Region
End Class
