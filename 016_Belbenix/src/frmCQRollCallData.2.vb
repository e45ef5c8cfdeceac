' Holds the roll-call data form's per-instance state (flags, background-process identifiers and a
' view model) and handles its construction and disposal; the identifiers start at zero and the
' flags at False until other code sets them.
Imports System.ComponentModel
Imports ASP
Imports Newtonsoft.Json
Imports Telerik.Windows.Controls.Input
Imports WelviNo.CRM.IG_CapWiz
Imports Belbenix.StringExtensions
Imports ElsaRo


Partial Public Class frmCQRollCallData
    Inherits WC_WindowsForm

#Region "Class Level Variables"

    'Required by the Windows Form Designer

    Private mobj_CapWiz As New IG_CapWiz
    Private mbol_GetLatestChangesOnly As Boolean = False
    Private mbol_IncludeActionsAndMessages As Boolean = False
    Private mobj_BackgroundProcess As New IG_BackgroundProcess
    Private mint_DistrictDataBackgroundProcessID As Integer = 0
    Private mint_SyncBackgroundProcessId As Integer = 0
    Private mint_BackgroundProcessId As Integer = 0
    Private mint_ProfileDataBackgroundProcessID As Integer = 0
    Private mstr_BadRequests As String = ""
    Private viewModel As New CQRollCallDataViewModel
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before any other
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its own resources even if disposing the
        ' component list throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only when the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
