' Declares the controls and data components of a form for entering a recurring billing record. The
' fields cover a profile lookup, revenue item and pricing inputs, a billing cycle with anchor
' month and day, expiry and inactive settings, contract text, bill-to and ship-to addresses, and
' card or bank payment entries. Every control field is declared WithEvents, so methods with
' Handles clauses on these names receive their events. The SQL connection, commands, adapters and
' typed datasets fill the pick-list combo boxes.
Imports System.Data.SqlClient
Imports Belbenix.Logger
Imports Belbenix.ucResourceLookUp.Config.EntityPickerArgs
Imports TeltaTia.AuthorizeNetConstants
Imports ElsaRo


Partial Public Class frmBillingInsert
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The profile inputs pair a name box and a lookup button with a separate ID box. Code that
    ''' reads the selection should take the ID, not the display name.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The pricing inputs are plain TextBoxes, so their Text is always a String. Any arithmetic
    ''' between quantity, unit price, base price, flat fee, per-cycle and yearly amounts needs an
    ''' explicit numeric conversion. That conversion has to handle blank or non-numeric text.
    ''' </summary>
    Friend WithEvents txtAmountPerCycle As System.Windows.Forms.TextBox
    Friend WithEvents txtYearlyAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtFlatFee As System.Windows.Forms.TextBox
    Friend WithEvents txtBasePrice As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The revenue item and sold-by combo boxes are the controls the pick-list datasets below are
    ''' shaped to supply.
    ''' </summary>
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents ddBillingCycle As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    ''' <summary>
    ''' This connection and command are separate from the adapter commands further down. Reassigning
    ''' either field at runtime detaches any Handles-bound event handlers from the old object.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Anchor month and anchor day are separate combo boxes. Nothing in their types stops a
    ''' combination such as day 31 in a 30-day month, so any date built from them must allow for
    ''' that case.
    ''' </summary>
    Friend WithEvents ddAnchorMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The starting year is a free-text box rather than a numeric control, so it carries the same
    ''' parsing concern as the pricing fields.
    ''' </summary>
    Friend WithEvents txtStartingYear As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtOptions As System.Windows.Forms.TextBox
    Friend WithEvents chkTaxable As System.Windows.Forms.CheckBox
    Friend WithEvents chkInvoiceSeparately As System.Windows.Forms.CheckBox
    Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A SqlDataAdapter uses its SelectCommand for Fill and its Insert, Update and Delete commands
    ''' only when Update is called on changed rows. A pick list that is only read depends on the
    ''' select command alone.
    ''' </summary>
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' These are typed datasets generated for the two pick lists. Their tables are the targets the
    ''' matching adapters fill.
    ''' </summary>
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents DsRevenueItemPickList1 As Belbenix.dsRevenueItemPickList
    ''' <summary>
    ''' The revenue-item adapter has its own four numbered commands. The numbering suffixes carry no
    ''' meaning and do not link one adapter's commands to the other's.
    ''' </summary>
    Friend WithEvents daRevenueItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The manual-billing flag is a plain CheckBox. Its Checked value is a Boolean and its default
    ''' is False unless set elsewhere.
    ''' </summary>
    Friend WithEvents chkBillManually As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddAnchorDay As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The start and end period values are TextBoxes inside GroupBox1. They are held as text, not
    ''' dates, so any ordering check between them needs a conversion first.
    ''' </summary>
    Friend WithEvents txtEndPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtStartPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the inactive and expires checkboxes has a DateTimePicker beside it. A DateTimePicker
    ''' always holds a DateTime value, so the checkbox is what tells whether that date applies.
    ''' </summary>
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dteDateExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddAttention As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabControl1 has four pages plus TabPage5. A control on a hidden page is still created and
    ''' still keeps its value, so saving can read every tab's fields whichever page is showing.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The contract text uses a RichTextBox. Its Text property returns plain text, while its Rtf
    ''' property returns the formatted content.
    ''' </summary>
    Friend WithEvents txtContract As System.Windows.Forms.RichTextBox
    Friend WithEvents dteDateInactive As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each of the ship-to and bill-to address pickers sits beside its own name, street, city,
    ''' state, ZIP and ZIP-extension boxes. ZIP and its extension are split into two fields.
    ''' </summary>
    Friend WithEvents ddSTAddressPicker As System.Windows.Forms.ComboBox
    Friend WithEvents ddBTAddressPicker As System.Windows.Forms.ComboBox
    Friend WithEvents txtSTZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtSTZip As System.Windows.Forms.TextBox
    Friend WithEvents txtSTState As System.Windows.Forms.TextBox
    Friend WithEvents txtSTCity As System.Windows.Forms.TextBox
    Friend WithEvents txtSTAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSTAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSTName As System.Windows.Forms.TextBox
    Friend WithEvents txtBTZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtBTZip As System.Windows.Forms.TextBox
    Friend WithEvents txtBTState As System.Windows.Forms.TextBox
    Friend WithEvents txtBTCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBTAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBTAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBTName As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' The fair-share value is another text field. It needs numeric conversion like the other
    ''' amounts.
    ''' </summary>
    Friend WithEvents txtFairShare As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' chkARB sits in GroupBox2 next to the payment-detail controls.
    ''' </summary>
    Friend WithEvents chkARB As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The nested TabControl2 has two pages, TabPage6 and TabPage7. They separate two groups of
    ''' payment entry fields.
    ''' </summary>
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The AuthNet name, address, city, state, ZIP and phone fields form the billing contact used
    ''' with the payment entries.
    ''' </summary>
    Friend WithEvents ddAuthNetState As System.Windows.Forms.ComboBox
    Friend WithEvents txtAuthNetPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetZip As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' The card number, type and PIN are entered as plain TextBoxes and a ComboBox. Their values
    ''' are Strings, so leading zeros are kept.
    ''' </summary>
    Friend WithEvents txtAuthNetCCNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ddAuthNetCCType As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtAuthNetCCPIN As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ddAuthNetExpiresMonth As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox3 is kept under this name. It sits among the payment-entry controls.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The account number, routing number, bank name and name-on-account boxes are strings, so
    ''' leading zeros in routing and account numbers are kept.
    ''' </summary>
    Friend WithEvents txtAuthNetAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetRoutingNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthNetNameOnAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' numExpiresYear is a NumericUpDown. Its Value is a Decimal held between its Minimum and
    ''' Maximum, so no text parsing is needed, unlike the starting year.
    ''' </summary>
    Friend WithEvents numExpiresYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The bank account type is chosen from a ComboBox rather than typed, so its value is one of
    ''' the listed items.
    ''' </summary>
    Friend WithEvents ddAuthNetBankAccountType As System.Windows.Forms.ComboBox

End Class
