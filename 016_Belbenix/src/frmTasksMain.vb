' Declares the controls, data components and grid parts of a task editing form that inherits from
' WC_WindowsForm, and imports the namespaces its code draws on. Every element is a Friend
' WithEvents field, so any code in the same assembly can reach it, and methods can handle its
' events through Handles clauses. Typed dataset fields hold the data, SqlDataAdapter fields can
' fill them from SQL Server and write them back, and the text boxes, combo boxes, date pickers and
' Xceed grid display them.
Imports Belbenix.EnumHelper
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports Belbenix.clsUserFields
Imports Belbenix.ApplicationCache
Imports Belbenix.ApplicationMessage
Imports System.ComponentModel
Imports Belbenix.clsDomainEntityHelper

Partial Public Class frmTasksMain
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Navigation buttons; because each field is WithEvents, assigning a new button to the field
    ''' moves any Handles-bound Click handler onto the new object automatically.
    ''' </summary>
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    ''' <summary>
    ''' Record action buttons, each its own WithEvents field, so each one needs its own Handles
    ''' clause to react to clicks.
    ''' </summary>
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    ''' <summary>
    ''' The Text of a TextBox is always a String, so any numeric use of this value needs a
    ''' conversion that must cope with empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtTaskID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A SqlCommand runs against whatever connection is assigned to its Connection property, so
    ''' these declarations alone do not tie any command to this connection.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' A SqlDataAdapter's Fill runs its select command, and its Update sends added, modified and
    ''' deleted rows through its insert, update and delete commands; Update throws if a needed
    ''' command is missing.
    ''' </summary>
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Rows and tables live inside each typed dataset instance, so every dataset field is an
    ''' independent copy of its schema.
    ''' </summary>
    Friend WithEvents DsUsers1 As Belbenix.dsUsers
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' A ComboBox gives Nothing for SelectedItem when no entry is chosen, so code reading these
    ''' lists must allow for that case.
    ''' </summary>
    Friend WithEvents ddProfileNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkIsPublic As System.Windows.Forms.CheckBox
    Friend WithEvents txtProjectID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ddTaskType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddPriority As System.Windows.Forms.ComboBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblDateDue As System.Windows.Forms.Label
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A DateTimePicker Value can never be Nothing; it always holds some DateTime, even if the user
    ''' never touched the control.
    ''' </summary>
    Friend WithEvents dteDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddUser As System.Windows.Forms.ComboBox
    Friend WithEvents chkMustConfirm As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A second adapter with its own four commands, separate from the one declared above.
    ''' </summary>
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Five dsUserPickList instances are declared, counting the one further down; as separate
    ''' objects, filling or editing one leaves the others unchanged.
    ''' </summary>
    Friend WithEvents DsUserPickList4 As Belbenix.dsUserPickList
    Friend WithEvents DsUserPickList2 As Belbenix.dsUserPickList
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents DsUserPickList3 As Belbenix.dsUserPickList
    Friend WithEvents DsTasks1 As Belbenix.dsTasks
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddAssignedBy As System.Windows.Forms.ComboBox
    Friend WithEvents DsUserPickList5 As Belbenix.dsUserPickList
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The adapter's Update writes back only rows whose RowState is not Unchanged.
    ''' </summary>
    Friend WithEvents daTasks As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Budget and actual values arrive as free text, so an empty or invalid entry must be handled
    ''' before any arithmetic.
    ''' </summary>
    Friend WithEvents txtBudget As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtActual As System.Windows.Forms.TextBox
    Friend WithEvents ddHours As System.Windows.Forms.ComboBox
    Friend WithEvents ddHoursProjected As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lnkProfileID As System.Windows.Forms.LinkLabel
    Friend WithEvents chkCloseAfterSave As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Which adapter, if any, uses these commands is set through the adapter's command properties,
    ''' not by these declarations.
    ''' </summary>
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Xceed ColumnManagerCell objects are the header cells of a ColumnManagerRow, one per column.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReminderDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TalkedWith As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Contactee As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ContacteeUserNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Subject As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' A legacy ContextMenu appears only once it is assigned to a control's ContextMenu property,
    ''' and each MenuItem raises its own Click event.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lnkURL As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each Xceed DataBoundColumn binds one grid column to a field of the grid's data source.
    ''' </summary>
    Friend WithEvents dgTasksUserTime As Xceed.Grid.GridControl
    Friend WithEvents colID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaskID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUsernum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colHours As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUserName As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' The grid clones this template DataRow and its ten DataCells for each data row, so formatting
    ''' or handlers set on the template carry over to every generated row.
    ''' </summary>
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2TaskID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Usernum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Date As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Hours As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2UserName As Xceed.Grid.DataCell
    ''' <summary>
    ''' Typed dataset that supplies the rows shown in the grid.
    ''' </summary>
    Friend WithEvents DsTasksUserTime1 As Belbenix.dsTasksUserTime
    ''' <summary>
    ''' The GroupByRow shows the grouping area, and ColumnManagerRow2 holds ten header cells that
    ''' match the ten data-bound columns above.
    ''' </summary>
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2TaskID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Usernum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Date As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Hours As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2UserName As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' A second context menu with three items, kept apart from the first so each can be attached to
    ''' a different control.
    ''' </summary>
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Further date pickers; like the due date picker, each always holds a DateTime value.
    ''' </summary>
    Friend WithEvents dteEstimatedStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteOriginalDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' The day count is entered as text, so it needs the same numeric conversion and checks as the
    ''' budget fields.
    ''' </summary>
    Friend WithEvents txtDaysDueFromParentTaskClosed As System.Windows.Forms.TextBox
    Friend WithEvents chkMilestone As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Parent task and project are picked from combo boxes, so no selection gives Nothing, just as
    ''' with the other lists.
    ''' </summary>
    Friend WithEvents ddParentTask As System.Windows.Forms.ComboBox
    Friend WithEvents ddProject As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Initial request and first response are DateTimePicker values, and comparing them gives a
    ''' TimeSpan that is negative when the response date comes first.
    ''' </summary>
    Friend WithEvents dteInitialRequest As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dteFirstResponse As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel raises LinkClicked rather than Click when its link text is activated.
    ''' </summary>
    Friend WithEvents lnkFirstResponse As System.Windows.Forms.LinkLabel

    'Holds all the tasks for navigation

End Class
