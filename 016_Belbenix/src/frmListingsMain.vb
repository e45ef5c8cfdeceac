' Declares, as WithEvents fields, the controls and data components of a Windows form for editing
' one listing record. SQL connection, command and adapter objects sit alongside typed datasets
' from the Belbenix namespace, covering listings, categories, subcategories and a user pick list.
' Tab pages group visibility checkboxes, address and contact text boxes, map coordinates, keywords
' and an HTML override, and record navigation buttons. No methods are declared here, so the order
' of use lives in whatever code assigns and handles these fields.
Imports WC_Shared.WC_Shared
Imports WC_Shared.Main_Module
Imports WC_Shared.WC_Win_Forms
Imports WC_Shared.db_ConnectionString
Imports WC_Shared.Enumerations
Imports WC_Shared.Search_Module
Imports System.Drawing.Color
Imports WC_Shared
Imports Telerik.Windows.Controls
Imports System.Data.SqlClient
Imports System.String
Imports WC_Shared.Image_Module

Partial Public Class frmListingsMain
     Inherits WC_WindowsForm
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents ties any Handles clause to whatever instance the field currently holds, so
    ''' assigning a new object here moves those handlers to it and detaches them from the old one.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach this typed dataset, not just this
    ''' form.
    ''' </summary>
    Friend WithEvents DsListing1 As Belbenix.dsListing
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The chkShow checkboxes each sit beside one piece of listing data (email, website, business
    ''' description, fax, phone, address, map), giving a separate on/off flag per item.
    ''' </summary>
    Friend WithEvents chkShowEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowWebsite As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowBusinessDescription As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Longitude and latitude are plain TextBoxes, so they hold free text, and any numeric use has
    ''' to parse them and cope with empty or malformed input.
    ''' </summary>
    Friend WithEvents txtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents txtMapPage As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkShowFax As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowMap As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtHTMLOverride As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtKeywords As System.Windows.Forms.TextBox
    Friend WithEvents txtProductsAndServices As System.Windows.Forms.TextBox
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents lblListingID As System.Windows.Forms.Label
    ''' <summary>
    ''' First, previous, next and last buttons step through records, next to lblListingID, which can
    ''' show the current record's ID.
    ''' </summary>
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    ''' <summary>
    ''' txtSQLText is a TextBox declared next to the record buttons, so whatever it holds is
    ''' user-editable text.
    ''' </summary>
    Friend WithEvents txtSQLText As System.Windows.Forms.TextBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Four adapters are declared for subcategories, categories, listings and the user pick list,
    ''' each matched by name to one of the typed datasets in this list.
    ''' </summary>
    Friend WithEvents daListingSubCategory As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daListingCategory As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daListings As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' These numbered delete, insert, select and update commands are separate fields, so each can
    ''' be rebound or replaced without touching the adapters that hold them.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    ''' <summary>
    ''' chkOverrideSystem is declared next to grpSystemOverrides, the group box that gathers the
    ''' system override controls.
    ''' </summary>
    Friend WithEvents chkOverrideSystem As System.Windows.Forms.CheckBox
    Friend WithEvents grpSystemOverrides As System.Windows.Forms.GroupBox
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsCategoryPickList1 As Belbenix.dsCategoryPickList
    Friend WithEvents DsSubCategoryPickList1 As Belbenix.dsSubCategoryPickList
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A DateTimePicker's Value is always a DateTime and can never be Nothing, so an absent expiry
    ''' date cannot be stored in the picker itself and needs the chkExpires box beside it.
    ''' </summary>
    Friend WithEvents dteExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ddSoldBy, ddNavigator and ddRelatedProfileOverride are ComboBoxes, whose selection may be
    ''' empty, so code that reads them must handle no item being chosen.
    ''' </summary>
    Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblASF As System.Windows.Forms.Label
    ''' <summary>
    ''' The primary, print and web listing options are each a plain CheckBox holding one true or
    ''' false value.
    ''' </summary>
    Friend WithEvents chkPrimaryListing As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPrintListing As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkWebListing As System.Windows.Forms.CheckBox
    Friend WithEvents lblSubCategoryName As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ddNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link text is clicked, and that event can be handled
    ''' through this WithEvents field.
    ''' </summary>
    Friend WithEvents lnkWLLPreview As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdLookUPCategory As System.Windows.Forms.Button
    Friend WithEvents ddRelatedProfileOverride As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label

#End Region

#Region " Form Level variables "

#End Region

End Class
