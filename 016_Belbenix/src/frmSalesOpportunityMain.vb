' Declares the controls and data components of a form for editing sales opportunities, derived
' from WC_WindowsForm. Text boxes, check boxes, date pickers and combo boxes hold the fields of
' one opportunity. SQL data adapters and typed datasets carry the opportunity rows and the
' profile, user and revenue-item lists. Every component is declared WithEvents, so a method in the
' class can attach to its events with a Handles clause. Being Partial, this declaration merges at
' compile time with the other parts of frmSalesOpportunityMain.
Partial Public Class frmSalesOpportunityMain
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtActualAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The closed, lost, expired and started check boxes each have a DateTimePicker with a matching
    ''' name, but nothing declared here links a box's state to its date.
    ''' </summary>
    Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents dteDateClosed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dteEstimatedClose As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEstimatedAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dteLostDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkLost As System.Windows.Forms.CheckBox
    Friend WithEvents ddLostReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkExpired As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A profile appears both as an ID text box and as a separate name text box, with a look-up
    ''' button for it and another for the referred-by profile.
    ''' </summary>
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents ddWorkingWithProfileID As System.Windows.Forms.ComboBox
    Friend WithEvents txtReferredbyProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ddProbability As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkStarted As System.Windows.Forms.CheckBox
    Friend WithEvents DteDateStarted As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteExpireDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This adapter holds its own select, insert, update and delete commands. On Update,
    ''' SqlDataAdapter sends each changed row through the insert, update or delete command that
    ''' matches the row's RowState.
    ''' </summary>
    Friend WithEvents daSalesOpportunity As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterward, so
    ''' callers need not open it first.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DsSalesOpportunity1 As Belbenix.dsSalesOpportunity
    ''' <summary>
    ''' The profile navigator combo and the first, previous, next and last buttons are the form's
    ''' means of moving between records, beside the new, save and delete buttons.
    ''' </summary>
    Friend WithEvents ddProfileNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSaleOpportunityRevenueItems1 As Belbenix.dsSaleOpportunityRevenueItems
    ''' <summary>
    ''' The profiles and users adapters are declared with select commands only, so they serve to
    ''' fill lookup data into their datasets.
    ''' </summary>
    Friend WithEvents daProfiles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsSalesOpportunityProfiles1 As Belbenix.dsSalesOpportunityProfiles
    Friend WithEvents DsSalesOpportunityUsers1 As Belbenix.dsSalesOpportunityUsers
    ''' <summary>
    ''' The revenue items adapter fills the revenue-item dataset that ddRevenueItem can draw its
    ''' choices from.
    ''' </summary>
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtReferredByProfileName As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp2 As System.Windows.Forms.Button
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSalesID As System.Windows.Forms.Label

End Class
