' Declares, as form-level fields, the controls, SQL data components and grid parts of a window for
' entering an event sign-up, and it inherits the rest of its behaviour from WC_WindowsForm.
' Because the class is Partial, other declarations of frmEventSignUpInsert can add methods that
' use these fields. Every field is WithEvents, so those methods can handle control events through
' Handles clauses. Friend access also lets other code in the same assembly reach the fields.
' Nothing here assigns a value, so each field stays Nothing until other code creates the object.
Partial Public Class frmEventSignUpInsert
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The profile is identified by a name text box, an ID text box and a lookup button. Both boxes
    ''' hold strings, so any numeric ID has to be parsed before it is used as a key.
    ''' </summary>
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The ZIP code and its extension are separate text boxes, while the state is a ComboBox. Code
    ''' that builds an address must join the ZIP parts itself and read the state from the combo's
    ''' selection or text.
    ''' </summary>
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFName As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblZipExt As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLName As System.Windows.Forms.Label
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    ''' <summary>
    ''' The name is split into prefix, first, last and suffix boxes, so the parts arrive as separate
    ''' strings, and any of them may be empty.
    ''' </summary>
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The phone number and its extension are also kept in separate boxes, next to the email and
    ''' free-text comments.
    ''' </summary>
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtExt As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are held at form level, so one connection and one command object are shared by all
    ''' code in the class that uses them, for the lifetime of the form instance.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    ''' <summary>
    ''' Each data adapter is declared beside a typed dataset from the Belbenix namespace. An
    ''' adapter's Fill copies query results into a table of such a dataset, which the pick-list
    ''' controls can then use as a data source.
    ''' </summary>
    Friend WithEvents daOrgPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsOrgPickList1 As Belbenix.dsOrgPickList
    Friend WithEvents daEventItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsEventItemPickList1 As Belbenix.dsEventItemPickList
    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' WinForms lets only one radio button be checked among the buttons that share a parent
    ''' container. Individual versus organisation is therefore a single exclusive choice only while
    ''' both buttons sit in the same container.
    ''' </summary>
    Friend WithEvents rdoInd As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOrg As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The second numbered group has select, insert, update and delete commands like the first. The
    ''' third group (SqlSelectCommand3) has only a select command.
    ''' </summary>
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daProfileRelations As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsRelatedProfilesPickList1 As Belbenix.dsRelatedProfilesPickList
    Friend WithEvents ddRelatedProfiles As System.Windows.Forms.ComboBox
    Friend WithEvents grpBillingContact As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The tab control has four pages; controls are only visible while their page is the selected
    ''' one.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The Xceed grid declares each column together with a ColumnManagerCell for its header and a
    ''' DataCell in dataRowTemplate1, which is the row the grid copies for each data row. Renaming
    ''' or removing a column means updating its two cell fields as well.
    ''' </summary>
    Friend WithEvents dgEventItems As Xceed.Grid.GridControl
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents Column4 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column4 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column4 As Xceed.Grid.DataCell
    Friend WithEvents Column5 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column5 As Xceed.Grid.DataCell
    ''' <summary>
    ''' DataBoundColumn fields take their values from a field of the grid's data source. The plain
    ''' Column1 to Column6 are unbound and show only values that code sets on their cells.
    ''' </summary>
    Friend WithEvents colEventPriceID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventPriceID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventPriceID As Xceed.Grid.DataCell
    Friend WithEvents colEventID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EventID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EventID As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UnitPrice As Xceed.Grid.DataCell
    Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BasePrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BasePrice As Xceed.Grid.DataCell
    Friend WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1FlatFee As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1FlatFee As Xceed.Grid.DataCell
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents colAttendeesForItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AttendeesForItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AttendeesForItem As Xceed.Grid.DataCell
    Friend WithEvents colTaxable As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Taxable As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Taxable As Xceed.Grid.DataCell
    Friend WithEvents colIsPublic As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1IsPublic As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1IsPublic As Xceed.Grid.DataCell
    Friend WithEvents colIsSponsorShip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1IsSponsorShip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1IsSponsorShip As Xceed.Grid.DataCell
    Friend WithEvents colMaxItemsAvail As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1MaxItemsAvail As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1MaxItemsAvail As Xceed.Grid.DataCell
    Friend WithEvents Column2 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Friend WithEvents Column3 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column3 As Xceed.Grid.DataCell
    Friend WithEvents Column6 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow1Column6 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Column6 As Xceed.Grid.DataCell
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Paying at the door versus by invoice is a pair of radio buttons, so the same
    ''' shared-container rule decides whether they exclude each other.
    ''' </summary>
    Friend WithEvents rdoPayDoor As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPayInvoice As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Unlike the radio buttons, each check box is an independent true/false flag. Combinations
    ''' such as Paid together with DoNotInvoice are not prevented by the controls themselves, so any
    ''' rule between them has to be enforced in code.
    ''' </summary>
    Friend WithEvents chkEmailAttendee As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailAssoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttended As System.Windows.Forms.CheckBox
    Friend WithEvents chkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkDoNotInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents chkComp As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The payment-type adapter comes with only a select command, declared without insert, update
    ''' or delete counterparts.
    ''' </summary>
    Friend WithEvents daPaymentType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand4 As System.Data.SqlClient.SqlCommand

    'Credit Card

End Class
