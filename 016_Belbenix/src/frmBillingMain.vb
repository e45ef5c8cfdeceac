' Declares the fields of a Windows Forms billing window: text boxes, combo boxes, check boxes and
' buttons, plus SqlClient connection, command and data-adapter objects and typed datasets, all
' held as instance fields. Because the class is Partial, these declarations merge at compile time
' with every other Partial declaration of frmBillingMain. It also inherits WC_WindowsForm, so
' these fields sit beside whatever that base type supplies. Only one field, boolInitialLoad,
' carries plain state rather than a control or data object.
Option Explicit On
Partial Public Class frmBillingMain
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Kept Private and declared without WithEvents, so no Handles clause in this class can bind to
    ''' it, and code outside the class cannot reach it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field lets methods of this class attach to that object's events through a
    ''' Handles clause, and assigning a different instance to the field moves those handlers to the
    ''' new object. Friend access lets other code in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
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
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents ddBillingCycle As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Database objects are WithEvents fields too, so their events, such as a connection's
    ''' StateChange or an adapter's RowUpdated, can be handled inside this class like control
    ''' events.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ddAnchorMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtStartingYear As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtOptions As System.Windows.Forms.TextBox
    Friend WithEvents chkTaxable As System.Windows.Forms.CheckBox
    Friend WithEvents chkInvoiceSeparately As System.Windows.Forms.CheckBox
    Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Typed as dsUserPickList rather than a plain DataSet, so its tables and columns are reached
    ''' through that type's members.
    ''' </summary>
    Friend WithEvents DsUserPickList1 As dsUserPickList
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents txtSQLText As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingID As System.Windows.Forms.TextBox
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents ddNavigator As System.Windows.Forms.ComboBox
    Friend WithEvents DsBilling1 As dsBilling
    Friend WithEvents chkBillManually As System.Windows.Forms.CheckBox
    Friend WithEvents ddAnchorDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents daBilling As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daRevenueItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsRevenueItemPickList1 As dsRevenueItemPickList
    Friend WithEvents txtRevenueItem As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Private and not WithEvents, and as a Visual Basic Boolean it starts False for each new
    ''' instance of the form until code in the class sets it.
    ''' </summary>
    Private boolInitialLoad As Boolean
End Class
