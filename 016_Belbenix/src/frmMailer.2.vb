' Holds construction, disposal and per-instance state for a form derived from WC_WindowsForm: the
' constructor builds its controls, Dispose releases the component container before the base class,
' and the fields hold send flags, load and dirty flags, and numeric identifiers.
Imports Belbenix.WC_Global
Imports System.Data.SqlClient
Imports Belbenix.WC_Communication
Imports Belbenix.WC_Communication.WC_Email
Imports WC_HTMLparserLib
Imports Belbenix.WC_ImportExport
Imports Belbenix.WC_WindowsUserInterface
Imports Xceed.Grid
Imports Belbenix8.WC_ConstantContact
Imports Newtonsoft.Json
Imports Belbenix24.WC_PayPoint
Imports System.Web.HttpUtility
Imports Belbenix.WC_Communication.WC_Messaging

Partial Public Class frmMailer
    Inherits WC_WindowsForm

    Public Sub New()
        ' The base constructor runs before InitializeComponent, so controls are added to an
        ' initialized base form.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose, not during
        ' finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs on both paths, after the form's own components.
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents lstTOProfileIDs As System.Windows.Forms.ListBox
    Public WithEvents dgTo As Xceed.Grid.GridControl

    ''' <summary>
    ''' By default, email sending is on and fax sending is off.
    ''' </summary>
    Private mbol_SendFax As Boolean = False
    Private mbol_SendEmail As Boolean = True
    Private mbol_InitialLoadComplete As Boolean = False
    Private mstr_WebsiteRootFolder As String = ""
    Private mbol_DefinedProfileSelectIsDirty As Boolean = False

    ''' <summary>
    ''' The identifier fields start at zero.
    ''' </summary>
    Private mint_BackgroundProcessId As Integer = 0
    Private mint_MessageID As Integer = 0
    Private mint_BackgroundProcessId2 As Integer = 0
    Private mstr_ETListName As String = ""
    Private mstr_ETListType As String = ""
    Private mint_BackgroundProcessId_CC As Integer = 0 ' messaging - constant contact

End Class
