' Holds, for this partial part of the start-up form based on WC_WindowsForm, references to Xceed
' grid cells declared WithEvents, so any method of the class can handle their events through a
' Handles clause. The fields come in pairs: a ColumnManagerCell, the cell type Xceed uses in a
' column-manager (header) row, next to a DataCell for the same column. Being reference fields,
' each stays Nothing until assigned, and a Handles clause on one reacts only once it holds a cell.
Partial Public Class frmStartUp
    Inherits WC_WindowsForm

#Region "Global Variables"
    ''' <summary>
    ''' The Row2 and DataRowTemplate2 fields cover three columns: task title, project name and
    ''' contact profile name. Each header cell is declared directly before the data cell of the same
    ''' column, an order kept through the whole region.
    ''' </summary>
    Private WithEvents cellColumnManagerRow2TaskTitle2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TaskTitle2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2ProjectName2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2ProjectName2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2ContactProfileName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2ContactProfileName1 As Xceed.Grid.DataCell
    ''' <summary>
    ''' From here on the pairs use Row1 and DataRowTemplate1 and share the suffix 4. Keeping a
    ''' column's header and data fields side by side makes it easy to check that every column has
    ''' both.
    ''' </summary>
    Private WithEvents cellColumnManagerRow1AssignedByUserNum4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedByUserNum4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedByUsername4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedByUsername4 As Xceed.Grid.DataCell

    ''' <summary>
    ''' The profile, project, task, description, user and priority columns of the Row1 set follow
    ''' the same pairing.
    ''' </summary>
    Private WithEvents cellColumnManagerRow1ProfileName4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileName4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProjectName4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectName4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaskId4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaskId4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Descr4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Descr4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1UserNum4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1UserNum4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Priority4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Priority4 As Xceed.Grid.DataCell

    ''' <summary>
    ''' Confirmation, dating, reminder, start and close columns continue the Row1 set. Because every
    ''' field is WithEvents, assigning a new cell to one of them detaches Handles-bound handlers
    ''' from the old cell and attaches them to the new one.
    ''' </summary>
    Private WithEvents cellColumnManagerRow1MustConfirm4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1MustConfirm4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Confirmed4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Confirmed4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ConfirmedDate4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedDate4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ConfirmedBy4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedBy4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaskType4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaskType4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateCreated4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateCreated4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateChanged4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateChanged4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ChangedBy4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ChangedBy4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateDue4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateDue4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ReminderFlag4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ReminderFlag4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Reminder4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Reminder4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Started4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Started4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateStarted4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateStarted4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1StartedBy4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1StartedBy4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Closed4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Closed4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateClosed4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateClosed4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ClosedBy4 As Xceed.Grid.ColumnManagerCell

    ''' <summary>
    ''' This data cell pairs with the ClosedBy4 header cell declared above the blank line, and the
    ''' gap does not start a new group.
    ''' </summary>
    Private WithEvents celldataRowTemplate1ClosedBy4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1GlobalTask4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1GlobalTask4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ContactID4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ContactID4 As Xceed.Grid.DataCell
    ''' <summary>
    ''' This last pair closes the Row1 set at 28 columns, each with exactly one header-cell field
    ''' and one data-cell field.
    ''' </summary>
    Private WithEvents cellColumnManagerRow1ProfileID4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileID4 As Xceed.Grid.DataCell

#End Region


End Class
