' Sets up the form: the constructor builds its designer components, Dispose frees them, and each
' instance keeps a website root folder path (starting empty) and its own file system client.
Imports System.Web.UI.WebControls
Imports System.Collections.Generic
Imports Xceed.FileSystem
Imports Belbenix.CustomCard

Partial Public Class frmWebPreferences : Inherits WC_WindowsForm

    Protected mstr_WebsiteRootFolder As String = ""
    Private ReadOnly _apiFileSystemClient As SyvaLio.FileSystem.FileSystemClient = New SyvaLio.FileSystem.FileSystemClient()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit dispose; when disposing is False, only the base
        ' cleanup runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
