Partial Class frmStartUp
    Inherits WC_WindowsForm
#Region " Windows Form Designer generated code "

    Private WithEvents cellColumnManagerRow1HoursProjected5 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1HoursProjected5 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow1Expr15 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1Expr15 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr25 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1Expr25 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr35 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1Expr35 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr45 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1Expr45 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1FontColor5 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1FontColor5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1BackColor5 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1BackColor5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1CustStatus5 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1CustStatus5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedToUsername5 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1AssignedToUsername5 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow1ContactProfileName3 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents celldataRowTemplate1ContactProfileName3 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow3AssignedByUserNum2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1AssignedByUserNum2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3AssignedByUsername2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1AssignedByUsername2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ProfileName2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1ProfileName2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ProjectName2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1ProjectName2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3TaskId2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1TaskId2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Descr2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1Descr2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3UserNum2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1UserNum2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Priority2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1Priority2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3MustConfirm2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1MustConfirm2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Confirmed2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1Confirmed2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ConfirmedDate2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1ConfirmedDate2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ConfirmedBy2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1ConfirmedBy2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3TaskType2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1TaskType2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateCreated2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1DateCreated2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateChanged2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1DateChanged2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ChangedBy2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1ChangedBy2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateDue2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1DateDue2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ReminderFlag2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1ReminderFlag2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Reminder2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1Reminder2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Started2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1Started2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateStarted2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1DateStarted2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3StartedBy2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1StartedBy2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Closed2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1Closed2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateClosed2 As Xceed.Grid.ColumnManagerCell
    Dim WithEvents cellDataRow1DateClosed2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ClosedBy2 As Xceed.Grid.ColumnManagerCell
#End Region

End Class
