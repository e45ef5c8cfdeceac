' Declares the fields behind a Windows Forms screen, derived from WC_WindowsForm, that lists event
' sign-ups in an Xceed grid and offers date pickers, a date-filter check box, refresh and Excel
' buttons, and attendance and CEU text boxes. The DesignerGenerated attribute and the Partial
' keyword mean the class is split across files. The form designer owns these declarations, so
' changes made here by hand can be overwritten when the designer rewrites them. The last field is
' plain form state holding a profile ID.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProfilesMainEvents
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Container that the Windows Forms designer pattern uses to hold non-visual components so they
    ''' can be disposed along with the form; it stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Data cells of the grid's row template; in Xceed Grid each data row is built from a template,
    ''' so a cell here sets how its column appears in every row. WithEvents lets handlers elsewhere
    ''' in the class attach with Handles clauses.
    ''' </summary>
    Friend WithEvents celldataRowTemplate2Comments As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ReminderType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Prefix As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Suffix As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Attendees As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2OrgProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Paid As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Attended As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2EventPriceID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Amount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2OrgInd As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2OrgName As Xceed.Grid.DataCell
    ''' <summary>
    ''' Row where the user can drag column headers to group the grid's rows.
    ''' </summary>
    Friend WithEvents GroupByRow5 As Xceed.Grid.GroupByRow
    ''' <summary>
    ''' Header row of the grid; each ColumnManagerCell heads the column named by its suffix and is
    ''' where sorting and resizing happen.
    ''' </summary>
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3EventName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3EventDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ItemDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3EventSignUpID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3EventID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3FName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3LName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Phone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Ext As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Comments As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ReminderType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Prefix As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Suffix As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Attendees As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3OrgProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Paid As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Attended As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3EventPriceID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3OrgInd As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3OrgName As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' ADO.NET adapter and a SELECT command; an adapter fills a DataSet or DataTable by running its
    ''' select command over that command's connection.
    ''' </summary>
    Friend WithEvents daEventAttendees As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdExcelEvents As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEventAttendance As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared WithEvents, so the form can handle the connection's state-change events.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Start and end of a date range; a DateTimePicker always holds a value, so it cannot by itself
    ''' show that no range is wanted.
    ''' </summary>
    Friend WithEvents dteEventStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEventEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRefreshEventAttendance As System.Windows.Forms.Button
    Friend WithEvents txtCEUCount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkAttendanceDateFilter As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' An Integer field reads 0 until it is assigned, so any code that reads it before then sees 0.
    ''' </summary>
    Private mint_ProfileID As Integer

End Class
