' Part of a form class that holds its shared state: a payment type table, credit card fields that
' start empty with a zero amount, and two public event text boxes. The constructor builds the
' controls, and Dispose frees the component container before the base form cleans up.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports Telerik.Windows.Controls
Imports Xceed.Grid.Data
Imports Xceed.Grid
Imports Xceed.Grid.Editors

Partial Public Class frmEventSignUpInsert : Inherits WC_WindowsForm

    ''' <summary>
    ''' Created at construction, so it is never Nothing, even before any rows are loaded.
    ''' </summary>
    Private mdt_PaymentTypes As New DataTable

    'credit card payment info
    Private mdbl_Amount As Double = 0
    Private mstr_CCNameOnCard As String = ""
    Private mstr_CCAddress1 As String = ""
    Private mstr_CCAddress2 As String = ""
    Private mstr_CCCity As String = ""
    Private mstr_CCState As String = ""
    Private mstr_CCZip As String = ""
    Private mstr_CCCardNumber As String = ""
    Private mstr_CCSecurityCode As String = ""
    Private mstr_CCValidThruMonth As String = ""
    Private mstr_CCValidThruYear As String = ""
    Private mstr_CCTypeOfCard As String = ""

    ' Track if we're displaying as a dialog
    Private mbol_IsDialog As Boolean = False

    Public Sub New()
        ' InitializeComponent creates the designer controls, so txtEventID and txtEventName are
        ' usable only after this call.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The component container can be Nothing, so it is checked before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Public, so code outside the form can read or set the event fields directly.
    ''' </summary>
    Public WithEvents txtEventID As System.Windows.Forms.TextBox
    Public WithEvents txtEventName As System.Windows.Forms.TextBox

End Class
