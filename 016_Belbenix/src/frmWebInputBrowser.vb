' Declares the controls held by a Windows form built on WC_WindowsForm: menu items, a tab control
' with two tab pages, a text box, a combo box, labels, and an Xceed grid layout of eight
' data-bound columns. Each column is matched by name suffix with one row-template data cell and
' one column-manager header cell, so the three sets change together. Every control is a Friend
' WithEvents field, so handlers declared with Handles clauses attach to whichever instance the
' field currently holds.
Imports System.Math
Imports System.Data.SqlClient
Imports Xceed
Imports Xceed.Grid
Imports Xceed.Grid.Printing
Imports Xceed.Tools
Imports Xceed.Grid.Collections
Imports Xceed.Grid.DataHelpers
Imports Xceed.Grid.Editors
Imports Belbenix.WC_GridSupport
Imports Belbenix_PayPoint

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWebInputBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Component container field; it is only declared here, and nothing in this code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one detaches its
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Adding or renaming a column here also means adding or renaming its matching data cell and
    ''' header cell below, keeping the same suffix.
    ''' </summary>
    Friend WithEvents colID2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResponseID2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResponseDate2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuestion2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResponse2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPageName2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEncrypted2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID2 As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' Row-template data cells, one per column above, in the same order.
    ''' </summary>
    Friend WithEvents celldataRowTemplate1ID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ResponseID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ResponseDate2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Question2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Response2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PageName2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Encrypted2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ContentID2 As Xceed.Grid.DataCell
    ''' <summary>
    ''' Column-manager header cells, again one per column.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1ID2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ResponseID2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ResponseDate2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Question2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Response2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PageName2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Encrypted2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ContentID2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtKeywords As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ddQuestion As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The declarations alone do not show which controls each tab page contains.
    ''' </summary>
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The order of these field declarations does not set the order of the menu items.
    ''' </summary>
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem

End Class
