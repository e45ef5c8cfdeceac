' When the profile-view link is clicked, builds a relative route from the profile ID box and
' passes it to a command object obtained from the application.
Imports System.Windows.Input
Imports TeltaTia
Imports WelviNo
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Runtime.Remoting.Contexts
Imports BelreNo
Imports DundasWinChart

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

    Public Delegate Sub SetCurrentProfileStatusCallback(custStatus As String)
    Public Delegate Sub SetCursorCallback(cursor As System.Windows.Forms.Cursor)
    ''' <summary>
    ''' ByRef lets a target method overwrite the caller's integer variable.
    ''' </summary>
    Public Delegate Sub SetProfileTypeIDCallback(ByRef currentProfileTypeId As Integer)
    Public Delegate Sub SetVisibilityCallback(isVisible As Boolean)

    Private Sub lnkProfileView_Click(sender As Object, e As EventArgs) Handles lnkProfileView.Click

        ' Text is appended as-is, so ID 42 gives "/profile/42".
        Dim url = "/profile/" + txtProfileID.Text
        ' As Object, the call below binds only at run time.
        Dim webVC As Object = WC_WindowsFormApplication.GetWPFCommandObject()
        webVC.WebBrowsing_ViewWebPageInBackOfficeSpaApp(url)

    End Sub

End Class
