' Holds the profile form's state (a profile ID starting at zero, a folder path, image and web
' client objects, and dirty and manual-setting flags); the constructor builds the designer
' controls, and Dispose frees the designer's component container before disposing the base form.
Imports TeltaTia
Imports SyvaLio

Partial Public Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mint_ProfileID As Integer = 0
    Private mstr_WebsiteRootFolder As String = ""
    Private mobj_ProfileImage As New WC_ProfileImage
    Private _webApiClient As New WebAPIClient
    Private _originalUsername As Object = ""
    Private _isDirty As Boolean = False
    Private _manualSettingValues As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed if freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
