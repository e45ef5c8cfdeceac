' Declares the controls, data-access components and private state of a Windows Forms form derived
' from WC_WindowsForm. The controls are text boxes, combo boxes, check boxes, radio buttons,
' buttons, labels and a group box. The data side is a SqlConnection, several SqlCommands, three
' SqlDataAdapters and three typed DataSets. The private fields hold a load flag, a SQL string, an
' event ID, a payment-type table, a read-only flag, an amount and a set of card-related strings.
Imports WC_ASUtils
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Net.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls.WebControl

Imports Wc_FieldConstraints


Partial Public Class frmEventSignUpMain : Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles clauses attach to these controls; assigning a
    ''' new instance to one of these fields moves those handlers onto the new object. Friend exposes
    ''' the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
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
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtExt As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEventID As System.Windows.Forms.TextBox
    Friend WithEvents txtEventName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The connection and standalone command are declared apart from the adapters, so opening the
    ''' connection and setting the command text happen wherever these are used.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtHeadCount As System.Windows.Forms.TextBox
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    ''' <summary>
    ''' A SqlDataAdapter runs its SelectCommand on Fill, and on Update runs its Insert, Update or
    ''' Delete command for each Added, Modified or Deleted row.
    ''' </summary>
    Friend WithEvents daOrgPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Typed DataSets give named tables and columns for adapter fills and control bindings.
    ''' </summary>
    Friend WithEvents DsOrgPickList1 As Belbenix.dsOrgPickList
    Friend WithEvents ddEventItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents daEventItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsEventItemPickList1 As Belbenix.dsEventItemPickList
    Friend WithEvents chkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttended As System.Windows.Forms.CheckBox
    Friend WithEvents ddEventName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents lblEventID As System.Windows.Forms.Label
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents DsEventSignUp1 As Belbenix.dsEventSignUp
    Friend WithEvents daEventSignUp As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents txtEventSignUpID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When two radio buttons share one container, checking one unchecks the other.
    ''' </summary>
    Friend WithEvents rdoOrg As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInd As System.Windows.Forms.RadioButton
    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtOrgInd As System.Windows.Forms.TextBox
    Friend WithEvents grpContact As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' A Boolean field starts False until code sets it.
    ''' </summary>
    Private mbol_InitialLoadFinished As Boolean

    Private mstr_SQL As String
    ''' <summary>
    ''' An Integer field starts at 0 until it is assigned.
    ''' </summary>
    Private mint_EventID As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field. The New initializer runs at construction, so
    ''' this starts as an empty DataTable rather than Nothing.
    ''' </summary>
    Dim mdt_PaymentTypes As New DataTable
    ''' <summary>
    ''' Starts False, like any unset Boolean field.
    ''' </summary>
    Dim mbol_CCUIReadOnly As Boolean

    ''' <summary>
    ''' Starts at 0.0 until assigned.
    ''' </summary>
    Private mdbl_Amount As Double
    ''' <summary>
    ''' These String fields start as Nothing, so any read that comes before assignment must allow
    ''' for Nothing.
    ''' </summary>
    Private mstr_CCNameOnCard As String
    Private mstr_CCAddress1 As String
    Private mstr_CCCity As String
    Private mstr_CCState As String
    Private mstr_CCZip As String
    Private mstr_CCCardNumber As String
    Private mstr_CCSecurityCode  As String
    ''' <summary>
    ''' Month and year are kept as strings, so a value typed as "05" keeps its leading zero.
    ''' </summary>
    Private mstr_CCValidThruMonth As String
    Private mstr_CCValidThruYear As String
    Private mstr_CCTypeOfCard As String

End Class
