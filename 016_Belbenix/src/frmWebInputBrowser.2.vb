Partial Public Class frmWebInputBrowser
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer

    Private mstr_WebsiteRootFolder As String = ""
    Private mary_RefundedIDs As New ArrayList
    Private mary_NotRefundedIDs As New ArrayList

    Private mbol_Decrypted As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no components, so it is checked before
        ' disposing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs even when disposing is False, so the base form still cleans up.
        MyBase.Dispose(disposing)
    End Sub

End Class
