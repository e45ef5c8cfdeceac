' Declares the fields of a main window derived from WC_WindowsForm: ADO.NET data objects, legacy
' menu objects, a tray icon, a file dialog, a text box and a large ToolStrip menu tree. The data
' side has two SqlDataAdapters, nine SqlCommands, one SqlConnection, one dsTasks instance and one
' plain DataSet, but no code links them to one another here. Every field except components is
' declared WithEvents, so any method in this partial class with a matching Handles clause follows
' whatever object is assigned to that field. Replacing a field's object detaches handlers from the
' old instance and attaches them to the new one.
Partial Public Class frmMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' This is private and has no WithEvents, unlike every other field here. As an IContainer,
    ''' disposing it disposes each component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because it is declared WithEvents, handlers can attach to RowUpdating and RowUpdated, which
    ''' SqlDataAdapter raises once per changed row during Update. Fill and Update use only the
    ''' commands set on its SelectCommand, InsertCommand, UpdateCommand and DeleteCommand
    ''' properties.
    ''' </summary>
    Friend WithEvents daTasks As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The numeric suffix is the only thing grouping these four commands. Which adapter runs each
    ''' one depends on which adapter property it is assigned to, not on its name.
    ''' </summary>
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This is declared with the type dsTasks, not the plain System.Data.DataSet used for
    ''' dsDataDump. Code therefore reaches its contents through members of that type, not by looking
    ''' up table names at run time.
    ''' </summary>
    Friend WithEvents DsTasks1 As dsTasks
    ''' <summary>
    ''' This command has no Select, Insert, Update or Delete in its name, unlike the eight around
    ''' it. Its role depends entirely on the CommandText and connection it is given.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' As a plain DataSet, its tables and columns exist only after something adds them or fills it.
    ''' Lookups by table name fail until then.
    ''' </summary>
    Friend WithEvents dsDataDump As System.Data.DataSet
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Like daTasks, this adapter raises per-row update events. SqlDataAdapter.Fill opens a closed
    ''' connection itself and closes it again afterwards, but it leaves an already open connection
    ''' open.
    ''' </summary>
    Friend WithEvents daDataDump As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' These are System.Windows.Forms.MenuItem objects from the older menu API. They appear only
    ''' under a Menu or ContextMenu parent, never inside MenuStrip1.
    ''' </summary>
    Friend WithEvents MenuItem148 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem149 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ShowDialog returns a DialogResult. FileName only holds the user's choice when that result is
    ''' OK; on Cancel it keeps its earlier value.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' A NotifyIcon shows in the notification area only while its Icon is set and Visible is True.
    ''' Declaring it WithEvents lets handlers catch its Click and DoubleClick events.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    ''' <summary>
    ''' ContextMenu is the older popup type that pairs with the MenuItem fields above. A NotifyIcon
    ''' can show one through its ContextMenu property.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' This item belongs to the legacy MenuItem API, like MenuItem148 and MenuItem149. It therefore
    ''' needs a ContextMenu or Menu parent to be shown.
    ''' </summary>
    Friend WithEvents MenuItem305 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declared WithEvents, this connection can report StateChange and InfoMessage to handlers.
    ''' Commands and adapters use it only when it is assigned to their Connection property.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' A TextBox always yields a string through Text, even when empty. Any numeric use of its
    ''' contents has to parse that string and deal with blank or non-numeric input.
    ''' </summary>
    Friend WithEvents txtUsernum As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ToolStripMenuItem field shows on screen only after it is added to this strip's Items or to
    ''' a parent item's DropDownItems. Declaring a field alone places nothing on the menu.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Nesting among these items comes from DropDownItems, not from declaration order. An item that
    ''' looks related by name may sit anywhere in the tree.
    ''' </summary>
    Friend WithEvents ProfilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommitteesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevenueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectProfilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateaNewProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a dividing line. It raises no Click that a handler could act
    ''' on.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewOrganizationProfileWizardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProfileToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateAddressInheritenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileChangeRequestsFromWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrontDeskReferralsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectSalesOpportunitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewSalesOpportunitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateANewTaskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectTemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventRequestCommunityEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectCommitteesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewCommitteeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateANewInvoiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AUtoGenerateInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoIncreaseDecreaseBillingItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The name is used exactly as declared. Its Text property, not the field name, decides what
    ''' the user sees.
    ''' </summary>
    Friend WithEvents CursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticRevenueCalculationsARCBETAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewAutomaticRevenueCalculationARCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditAutomaticRevenueCalculationARCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateANewPaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostInvoicePaymentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostUnappliedPaymentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostAdjustmentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostTransactionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchEntryAdminToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteBatchEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlagInvoiceBatchAsSentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditCardPaymentProcessingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlinePaymentHoldingTankToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPledgrCampaigeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateANewPledgeCampaignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileCoreDataSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileFullInvolvementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileByAffiliationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileAffiliationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileAffiliationByRangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileAffiliationTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileAddressesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileRelationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfileByStateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like every other menu field, these two show a caption only through their Text property.
    ''' Their generic names say nothing about where they appear or what they do.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberActivityCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommitteeTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCustomFieldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyCustomFieldsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebPreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenQuickReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMyDashboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Clicking an item raises Click only while its Enabled is True. Code that turns items on or
    ''' off by user rights has to set that property on each field separately.
    ''' </summary>
    Friend WithEvents SyvaTixHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportWriterFormulaHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeYourPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateHelpFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraceRouteTroubleshooterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestYourConnectionSpeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateDemoDBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetScreenShotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeeLatestEnhancementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BelbeNixCommunityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutBelbeNixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A separator's number carries no position. The order of dividers on screen comes from the
    ''' order they are inserted into a DropDownItems collection.
    ''' </summary>
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This separator is named differently from the numbered ones, but it works the same way and
    ''' draws only a divider.
    ''' </summary>
    Friend WithEvents LiveToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This is the last field declared. The regions that follow hold no code, and #Region only
    ''' affects editor outlining, not the compiled class.
    ''' </summary>
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator

#Region "Region: Private Declares"

#Region "Region: Web Project Structure"
#End Region

#End Region

#Region "Region: Private Methods"
#End Region

End Class
