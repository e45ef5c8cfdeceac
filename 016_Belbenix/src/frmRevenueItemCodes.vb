' Declares the form's controls, its SQL Server data objects (a connection, a data adapter, two
' commands and a dataset) and private fields for the current revenue item and accounting package,
' on top of WC_WindowsForm. Option Strict Off lets this class use late binding and implicit
' narrowing conversions without compile errors.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports WelviNo
Imports TeltaTia.QuickBooksOnline.Dto
Imports SyvaLio
Imports TelviTo

Partial Public Class frmRevenueItemCodes
    Inherits WC_WindowsForm
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring these fields WithEvents lets methods in any part of this partial class handle
    ''' their events through Handles clauses.
    ''' </summary>
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The adapter, the two commands and the connection are only declared here, so nothing in this
    ''' file links them together.
    ''' </summary>
    Friend WithEvents daCodes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

    Friend WithEvents dsCodes As Belbenix.dsRevenueItemCodes
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddCreditAccount As System.Windows.Forms.ComboBox
    Friend WithEvents txtItemNum As System.Windows.Forms.TextBox
    Friend WithEvents ddDebitAccount As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents chkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents chkPledge As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpTaxAmounts As System.Windows.Forms.GroupBox
    Friend WithEvents txtTaxFlatAmount As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These fields are Private, so only code in this partial class, in any of its files, can read
    ''' or set them.
    ''' </summary>
    Private mint_RevenueItemNum As Integer
    Private mstr_RevenueItemName As String
    Private mint_AccountingPackageID As Integer
    Private mobj_SelectedAccountingPackage As WelviNo.WC_AccountingPackage
    Private mobj_IntacctInterfaceForCurrenltlySelectedAccount As TelviTo.WC_Intacct
End Class
