' Declares the controls and data components of a committee meeting form derived from
' WC_WindowsForm. Text boxes, labels and a date picker hold a meeting's title, purpose, date,
' time, agenda, minutes, notes and postal address, spread over a four-page tab control. SQL data
' adapters paired with typed datasets cover meetings, committee members and attendees, and an
' Xceed grid shows attendee columns. Buttons create, save, delete and look up records, step first,
' previous, next or last, and export to Excel.
Imports Belbenix.CoreModule
Imports Belbenix.CoreUtilityModule
Imports System.Data.SqlClient
Imports Belbenix.CoreModule.exDataReader
Imports Belbenix.ModMain
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports Belbenix.ConstantContactAPI
Imports Belbenix.TwitterAPI
Partial Public Class frmCommitteeMeetingMain
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets Handles clauses attach event handlers, and assigning
    ''' a new object to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The ZIP code and its extension are separate text boxes, with lblDash shown between them, and
    ''' the state is picked from a combo box rather than typed.
    ''' </summary>
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblDash As System.Windows.Forms.Label
    Friend WithEvents lblZipExt As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A standalone connection and command, separate from the commands owned by the data adapters
    ''' below.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtPurpose As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only the meeting date uses a picker; the time is free text in txtMeetingTime, so the control
    ''' does not check its format.
    ''' </summary>
    Friend WithEvents dteMeetingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtMeetingTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This adapter has only a select command, so it can fill DsCommitteeMembersAndProfiles2 but
    ''' has nothing to write changes back with.
    ''' </summary>
    Friend WithEvents daCommitteeMembersAndProfiles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdNewAttendee As System.Windows.Forms.Button
    Friend WithEvents DsCommitteeMembersAndProfiles2 As Belbenix.dsCommitteeMembersAndProfiles
    Friend WithEvents txtCommitteeID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the members adapter, this one only selects, filling DsAttendeesAndProfiles1.
    ''' </summary>
    Friend WithEvents daAttendeesAndProfiles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsAttendeesAndProfiles1 As Belbenix.dsAttendeesAndProfiles
    Friend WithEvents txtAgenda As System.Windows.Forms.TextBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents ddProfileNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents lblMeetingID As System.Windows.Forms.Label
    ''' <summary>
    ''' With select, insert, update and delete commands all set, calling Update on this adapter
    ''' writes added, changed and deleted rows of DsCommitteeMeetings1 to the database.
    ''' </summary>
    Friend WithEvents daCommitteeMeetings As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsCommitteeMeetings1 As Belbenix.dsCommitteeMeetings
    ''' <summary>
    ''' Each DataBoundColumn maps to a source field by name; colExpr1 binds a field named Expr1 as
    ''' it stands.
    ''' </summary>
    Friend WithEvents dgAttendees As Xceed.Grid.GridControl
    Friend WithEvents colAttendeeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMeetingID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOrgInd As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOrgName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFirstName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLastName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button

#Region "FormLevelVariables"
    ''' <summary>
    ''' A class-level Dim is Private, and this table stays Nothing until something assigns it, so
    ''' code that reads it must check for Nothing first.
    ''' </summary>
    Dim mDT_ExistingAttendees As DataTable
#End Region

End Class
