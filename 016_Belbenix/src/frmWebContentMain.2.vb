' Holds part of the form's per-instance state, builds its designer controls on construction, and
' on disposal releases designer components before passing to the base form's cleanup.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports System.Data.OleDb
Imports System.Math
Imports Belbenix.clsEnums


Partial Public Class frmWebContentMain
    Inherits Belbenix.WC_WindowsForm

    'Required by the Windows Form Designer

    Private mary_ContentIDs As New ArrayList
    Private mbol_InitalLoadComplete As Boolean = False
    Private mbol_DialogMode As Boolean = False
    Private mstr_WebsiteRootFolder As String = ""
    Private mbol_FirstAnnonymousWebInterestsDataLoad As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not finalization, and only when the
        ' designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
