' Declares the form's per-instance state (a local temp file name and change flag, web and FTP root
' paths, a file system client and a context menu item) and handles building and disposing the
' form.
Partial Public Class frmTemplateManager
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer

#Region "Variables"
    Private mstr_LocalTempFileName As String = ""
    Private mbol_LocalFileHasChanges As Boolean = False
    Private mbol_IntialWebFileLoading As Boolean = False
    Dim mstr_WebRoot As String = ""
    Dim mstr_FTPRoot As String = ""
    Dim mstr_FTPPathFromRootToCALLANIXFolder As String = ""
    Dim mstr_WebsiteRootFolder As String = ""
    Dim _apiFileSystemClient As New SyvaLio.FileSystem.FileSystemClient()

#Region "ContextMenu Objects"
    Dim mobj_ContentMenuItem As New System.Windows.Forms.MenuItem()
#End Region
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit Dispose call, never during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not there are components, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
