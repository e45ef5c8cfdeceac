Imports System.Diagnostics

Partial Public Class frmCapWizData
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer

    Private mobj_CapWiz As New IG_CapWiz
    Private mbol_GetLatestChangesOnly As Boolean = False
    Private mbol_IncludeActionsAndMessages As Boolean = False
    Private mobj_BackgroundProcess As New IG_BackgroundProcess
    Private mint_DistrictDataBackgroundProcessID As Integer = 0
    Private mint_SyncBackgroundProcessId As Integer = 0
    Private mint_BackgroundProcessId As Integer = 0
    Private mint_ProfileDataBackgroundProcessID As Integer = 0

    ' Used to hold api error responses to present to user in sync component if necessary
    Private mstr_BadRequests As String = ""

    ' instantiate the new 'uncoupled' capwiz data view model
    Private viewModel As New ElsaRo.CapWizDataViewModel

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so nothing may touch them before it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is still disposed if disposing the component list
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
