' Holds per-instance state for a form and handles its construction and disposal. Field
' initializers run before the constructor body, so every field already has its default when
' InitializeComponent runs. Dispose releases the component container, then hands off to the base
' form's cleanup.
Imports belbenix.Data

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer

    Dim mbol_InitialLoad As Boolean = False
    Dim mstr_LocalTempFileName As String = ""
    Dim mbol_LocalFileHasChanges As Boolean = False
    Dim mbol_IntialWebFileLoading As Boolean = False
    Dim mstr_WebRoot As String = ""
    Dim mstr_FTPRoot As String = ""
    Dim mstr_FTPPathFromRootToCALLANIXFolder As String = ""
    Dim mstr_WebsiteRootFolder As String = ""
    Dim mbol_ShowImageURLs As Boolean = False
    Dim mbol_ShowAllURLS As Boolean = False
    Dim mbol_ShowDocumentFileTypes As Boolean = False
    ''' <summary>
    ''' The ArrayLists, Hashtable, MenuItem and DataTable are created for each form instance and are
    ''' not shared between forms.
    ''' </summary>
    Dim mary_WebMenuIDs As New ArrayList
    Dim mbol_IntialFTPConnectionMade As Boolean = False
    Dim mint_WebMenuID As Integer = 0
    Dim mht_MovedMenuIDs As New Hashtable
    Dim mbol_URLIsUnique As Boolean = True
    Dim mbol_CanDragNode As Boolean = True
    Dim mstr_TemplateURL As String = ""
    Dim mary_ContentIDs As New ArrayList
    Dim mint_WebFilesBackgroundProcessId As Integer = 0
    Dim mint_WebContentBackgroundProcessId As Integer = 0
    Dim mobj_ContentMenuItem As New MenuItem
    Dim mint_EntityDomainID As Integer = 0
    Dim mstr_DirectoryPathToEntityFolder As String = ""
    Dim mdt_WebMenu As New DataTable
    Dim mstr_PathFromRootToEntityPagesFolder As String = ""
    Dim mstr_ActualURLPath As String = ""
    Dim mstr_Domain As String = ""
    Dim mint_CTAID As Integer = 0
    Dim mstr_NodePathAdjustment As String = ""
    Dim mbol_ParentIsSecureURL As Boolean = False
    Dim mbol_IsSecureURL As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so the managed component
            ' container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs from Finally, so the base form is still disposed if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
