' Declares the controls of a multi-step form built on WC_WindowsForm: a TabControl with three tab
' pages, four navigation buttons, and text boxes, combo boxes, check boxes, radio buttons and date
' pickers for name, address, contact, identifier and billing entries. Each control field is
' declared WithEvents, so handler methods can bind to its events with Handles clauses, and
' assigning a new control to a field moves those bindings to it. Every field is Nothing until a
' control is assigned, so code that reads one before then throws a NullReferenceException. The
' Variable Declarations region is empty, so the class keeps no state beyond these references.
#Region " Namespaces "
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports WC_Comm
Imports System.Xml.Serialization
Imports Xceed.Grid
Imports Xceed.Grid.DataCardPresenter
Imports Xceed.Grid.Persistence
Imports Xceed.Grid.Viewables
Imports Belbenix.ValidationUtility
Imports WC_IsNumeric
Imports WC_Load
Imports WC_TreeUtility
Imports WC_LookUp
Imports WC_SqlTools
Imports WC_Email
#End Region

Partial Public Class frmNewProfileWizard
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Not WithEvents and not a control; as an IContainer it can hold components that are disposed
    ''' together with it, but it stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Parent for the pages tp1, tp2 and tp3; once all three are added its SelectedIndex runs from
    ''' 0 to 2, so page logic keyed on that index must stay in range.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Cancel, Finish, Next and Back are separate Button fields, so each one's Enabled or Visible
    ''' state is set on its own field.
    ''' </summary>
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtOrgName As System.Windows.Forms.TextBox
    Friend WithEvents lblOrgName As System.Windows.Forms.Label
    Friend WithEvents txtASF As System.Windows.Forms.TextBox
    Friend WithEvents txtReportName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two behave as a yes/no pair only while they share one parent container, where WinForms
    ''' unchecks the other when one is checked.
    ''' </summary>
    Friend WithEvents rdoProfileIDYes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProfileIDNo As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents tp1 As System.Windows.Forms.TabPage
    Friend WithEvents tp2 As System.Windows.Forms.TabPage
    Friend WithEvents tp3 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The postal code is split over two text boxes, so a full code has to be joined from both Text
    ''' values.
    ''' </summary>
    Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBoxes declared without items have SelectedIndex -1 and SelectedItem Nothing until a
    ''' choice is made; the same holds for ddAnchorDay and ddAttention.
    ''' </summary>
    Friend WithEvents ddState As System.Windows.Forms.ComboBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblZipExt As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is always a String, even when it holds a number, so this value and txtUnitPrice must be
    ''' parsed before any arithmetic.
    ''' </summary>
    Friend WithEvents txtFairShare As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DateTimePicker.Value always holds some date, so whether an inactive date applies cannot be
    ''' read from this control alone; chkInactive is a separate Boolean.
    ''' </summary>
    Friend WithEvents dteDateInactive As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkBillManually As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ddAnchorDay As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtEndPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtStartPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Same rule as the inactive date: this Value is never empty, and chkExpires carries the yes/no
    ''' on its own.
    ''' </summary>
    Friend WithEvents dteDateExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ddAttention As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
#End Region

#Region " Variable Declarations "
#End Region

End Class
