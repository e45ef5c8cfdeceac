Imports Xceed.Grid
Imports Xceed.Grid.Editors

Partial Class frmStartUp
    Inherits WC_WindowsForm

#Region "Xceed Grid"
    'Xceed DataGrid Declarations
    '****************************

    'Columns
    Private WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Private WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Private WithEvents colHours As Xceed.Grid.DataBoundColumn
    Private WithEvents colIsPublic As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateAssigned As Xceed.Grid.DataBoundColumn
    Private WithEvents colHoursProjected As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr3 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr4 As Xceed.Grid.DataBoundColumn
    Private WithEvents colFontColor As Xceed.Grid.DataBoundColumn
    Private WithEvents colBackColor As Xceed.Grid.DataBoundColumn
    Private WithEvents colCustStatus As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedToUsername As Xceed.Grid.DataBoundColumn
    Private WithEvents colContactProfileName As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedByUserNum1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedByUsername1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileName1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProjectName1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colTaskId1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDescr1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colUserNum1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colPriority1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colMustConfirm1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colConfirmed1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colConfirmedDate1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colConfirmedBy1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colTaskType1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateDue1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colReminderFlag1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colReminder1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colStarted1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateStarted1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colStartedBy1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colClosed1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateClosed1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colClosedBy1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colGlobalTask1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colContactID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colNotes1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProjectID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colHours1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colIsPublic1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedBy1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateAssigned1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colHoursProjected1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr11 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr21 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr31 As Xceed.Grid.DataBoundColumn
    Private WithEvents colExpr41 As Xceed.Grid.DataBoundColumn
    Private WithEvents colFontColor1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colBackColor1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colCustStatus1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colAssignedToUsername1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colContactProfileName1 As Xceed.Grid.DataBoundColumn

    'Templates with add columns


#End Region


End Class
