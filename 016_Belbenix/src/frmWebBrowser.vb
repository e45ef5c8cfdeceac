' Shows one web page in a WebBrowser control, with back and forward buttons. The caller sets URL
' and, optionally, Title before the form loads. Load applies the default form settings, uses Title
' as the caption if it is not blank, then navigates to URL. When a page finishes loading, its
' title fills the label, and also the caption if no Title was given. Errors in either handler are
' recorded and shown in a message box instead of being thrown.
Imports BelreNo

Public Class frmWebBrowser
    ''' <summary>
    ''' Only Load reads this value, so setting URL after the form is shown does not navigate.
    ''' </summary>
    Private mstr_URL As String = ""
#Region "Properties"
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal value As String)
            mstr_URL = value
        End Set
    End Property
    Private mstr_Title As String = ""
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
        End Set
    End Property

#End Region

    Private Sub frmWebBrowser_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            'Set form properties
            GetFormSetup()


            ' Because of Trim, a Title of only spaces counts as blank, so DocumentCompleted sets
            ' the caption instead.
            If mstr_Title.Trim <> "" Then
                Me.Text = mstr_Title
            End If
            ' Navigate returns before the page loads, so anything that needs the page title waits
            ' for DocumentCompleted.
            wbWebBrowser.Navigate(mstr_URL)
        Catch ex As Exception
            ' The error record takes the user and database name from the application instance,
            ' plus the stack trace, the inner exception and the form name. RecordError is called
            ' before the message is shown.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub wbWebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbWebBrowser.DocumentCompleted
        Try
            ' This runs on every completed load, including pages reached by Back, Forward or
            ' links, so the label follows the current page.
            lblTitle.Text = wbWebBrowser.Document.Title
            If mstr_Title.Trim = "" Then
                Me.Text = wbWebBrowser.Document.Title
            End If
        Catch ex As Exception
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    'Apply default form settings
    Private Sub GetFormSetup()
        Dim lobj_Appr As New FormSetUp
        lobj_Appr.ApplyDefaults(Me)
    End Sub

    Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
        ' GoBack does nothing when there is no earlier page in the history; GoForward behaves the
        ' same way for later pages.
        Me.wbWebBrowser.GoBack()
    End Sub

    Private Sub cmdForward_Click(sender As Object, e As EventArgs) Handles cmdForward.Click
        Me.wbWebBrowser.GoForward()
    End Sub
End Class
