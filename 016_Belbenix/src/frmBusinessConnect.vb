Imports BelreNo

''' <summary>
''' The Business Connect (BizLink) screen of the web components: its status message tells whether the
''' Business Connect portal preferences (BizLinkPreferences: welcome message, colours, fonts) are set and
''' when they last changed; the link opens the web preferences, whose closing refreshes this message
''' (frmWebPreferences calls GetStatusMessage on an open frmBusinessConnect).
''' </summary>
Public Class frmBusinessConnect
    Inherits WC_WindowsForm

    Private Sub frmBusinessConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmSetup As New FormSetUp
        frmSetup.ApplyDefaults(Me)
        GetStatusMessage()
    End Sub

    Public Sub GetStatusMessage()
        Try
            Dim dt As New DataTable
            Dim objData As New IG_Data("")
            objData.GetDataAdapter("Select Top 1 WelcomeMessage, UpdatedBy, DateChanged From BizLinkPreferences", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            objData.Dispose()
            If dt.Rows.Count = 0 Then
                lblStatusMessage.Text = "The Business Connect portal preferences have not been set up yet."
                txtWelcomeMessage.Text = ""
            Else
                lblStatusMessage.Text = "Business Connect portal preferences last changed " & dt.Rows(0)("DateChanged").ToString & " by " & dt.Rows(0)("UpdatedBy").ToString & "."
                txtWelcomeMessage.Text = dt.Rows(0)("WelcomeMessage").ToString
            End If
        Catch ex As Exception
            Dim logError As New IG_Error
            logError.ErrorDate = System.DateTime.Now.ToString
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
            logError.FormName = Me.Name
            logError.RecordError()
            lblStatusMessage.Text = ex.Message
        End Try
    End Sub

    Private Sub lnkWebPreferences_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkWebPreferences.LinkClicked
        Dim frm As New frmWebPreferences
        frm.MdiParent = Me.MdiParent
        frm.ShowInSelvaTix()
    End Sub

End Class
