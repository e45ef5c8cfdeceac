Partial Public Class frmStartUp
    Inherits Belbenix.WC_WindowsForm

    Private WithEvents colAssignedByUserNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedByUsername As Xceed.Grid.DataBoundColumn

    Private WithEvents colProfileName As Xceed.Grid.DataBoundColumn
    Private WithEvents colProjectName As Xceed.Grid.DataBoundColumn
    Private WithEvents colTaskId As Xceed.Grid.DataBoundColumn
    Private WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Private WithEvents colUserNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colPriority As Xceed.Grid.DataBoundColumn
    Private WithEvents colMustConfirm As Xceed.Grid.DataBoundColumn
    Private WithEvents colConfirmed As Xceed.Grid.DataBoundColumn
    Private WithEvents colConfirmedDate As Xceed.Grid.DataBoundColumn
    Private WithEvents colConfirmedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colTaskType As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateDue As Xceed.Grid.DataBoundColumn
    Private WithEvents colReminderFlag As Xceed.Grid.DataBoundColumn
    Private WithEvents colReminder As Xceed.Grid.DataBoundColumn
    Private WithEvents colStarted As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateStarted As Xceed.Grid.DataBoundColumn
    Private WithEvents colStartedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colClosed As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateClosed As Xceed.Grid.DataBoundColumn
    Private WithEvents colClosedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colGlobalTask As Xceed.Grid.DataBoundColumn
    Private WithEvents colContactID As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID As Xceed.Grid.DataBoundColumn

End Class
