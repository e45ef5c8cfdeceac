Imports System.Data.SqlClient
Imports Xceed.Grid
Imports BelreNo


Partial Public Class frmProjectMain
    Inherits WC_WindowsForm

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field is declared WithEvents, so methods of the class can handle its events
    ''' with Handles clauses, and Friend makes it reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents txtProjectID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    ''' <summary>
    ''' The four dsUserPickList fields share one typed DataSet type, but each field can refer to its
    ''' own instance, so rows filled into one are not seen through another.
    ''' </summary>
    Friend WithEvents DsUserPickList2 As dsUserPickList
    Friend WithEvents DsUserPickList4 As dsUserPickList
    Friend WithEvents DsUserPickList3 As dsUserPickList
    ''' <summary>
    ''' A SqlDataAdapter fills DataSet tables through its SelectCommand and writes row changes back
    ''' through its InsertCommand, UpdateCommand and DeleteCommand; the four SqlCommand fields that
    ''' follow carry names that match those roles.
    ''' </summary>
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsUserPickList1 As dsUserPickList
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox returns the chosen entry through SelectedItem or SelectedValue, and with nothing
    ''' chosen SelectedIndex is -1, which code that reads ddProjectType, ddAssignedTo or ddSoldBy
    ''' has to allow for.
    ''' </summary>
    Friend WithEvents ddProjectType As System.Windows.Forms.ComboBox
    Friend WithEvents chkStarted As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a date in Value and cannot hold Nothing, so an unset date
    ''' cannot be told apart from a chosen one by reading Value alone.
    ''' </summary>
    Friend WithEvents dteDateCompleted As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteDateStarted As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtNotesA As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNotesB As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNotesC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' SqlConnection1 and SqlCommand1 are fields separate from the adapter's commands; a SqlCommand
    ''' runs only once its Connection is set and that connection is open.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ddProfileNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    ''' <summary>
    ''' These four buttons sit next to the other record buttons and the profile navigator combo box.
    ''' </summary>
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' DsProjects1 is a typed DataSet field; a typed DataSet starts with empty tables until an
    ''' adapter or code fills it.
    ''' </summary>
    Friend WithEvents DsProjects1 As dsProjects
    Friend WithEvents cmdNewTask As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteTask As System.Windows.Forms.Button
    Friend WithEvents cmdViewTasks As System.Windows.Forms.Button
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents cmdExtendDueDates As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtCustom10 is a plain TextBox, so its Text is a string and is empty, not Nothing, when the
    ''' user types nothing.
    ''' </summary>
    Friend WithEvents txtCustom10 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
