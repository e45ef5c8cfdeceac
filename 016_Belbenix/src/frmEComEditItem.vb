' Declares the designer-managed part of an item-editing form derived from WC_WindowsForm: labels,
' text boxes, a numeric spinner, several buttons, a combo box inside a group on a tab page, and a
' DataGridView with an in-memory DataSet holding one table of three columns. It also holds two
' private fields for the edit mode and the item's integer ID. Each control is declared Friend
' WithEvents, so handlers in the class's other partial part can attach with Handles clauses.
Imports Belbenix.clsECommerce
Imports Belbenix.clsGuid
Imports Belbenix.clsProductProfile
Imports System.Web.HttpUtility
Imports Belbenix.clsWFInventory
Imports Belbenix.clsTicketsDB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEComEditItem
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents dgCustomFields As System.Windows.Forms.DataGridView
    Friend WithEvents dsCustomFields As System.Data.DataSet
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemTypeCustomFieldID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitOfMeasure As System.Windows.Forms.TextBox
    Friend WithEvents numMinOrder As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents cmdProfileLookUpNone As System.Windows.Forms.Button
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents grpCategories As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRemoveCategory As System.Windows.Forms.Button
    Friend WithEvents cmdAddCategory As System.Windows.Forms.Button
    Friend WithEvents ddCategories As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Enum field that starts at the enum's zero value until the class assigns it.
    ''' </summary>
    Private mobj_EditMode As ECOM_ItemEditModeEnum
    ''' <summary>
    ''' Integer item key that defaults to 0 until assigned.
    ''' </summary>
    Private mint_ECOM_ItemID As Integer

End Class
