' Collects the name, title, meta keywords and meta description for a new .aspx page in a dialog
' and hands them back through four string properties. The caller shows the form, and only when the
' result is OK are the properties filled with the trimmed text box values. Leaving the name box
' appends .aspx when that extension is missing, and the OK button refuses any name whose extension
' is not .aspx.
Imports BelreNo

Public Class frmNewTemplatePage
    ''' <summary>
    ''' Backing fields start as empty strings, so a caller that reads the properties after Cancel
    ''' gets empty text unless it set them itself.
    ''' </summary>
    Private mstr_PageName As String = ""
    Private mstr_PageTitle As String = ""
    Private mstr_MetaKeywords As String = ""
    Private mstr_MetaDescription As String = ""

    Public Property PageName() As String
        Get
            Return Me.mstr_PageName
        End Get
        Set(ByVal value As String)
            Me.mstr_PageName = value
        End Set
    End Property

    Public Property PageTitle() As String
        Get
            Return Me.mstr_PageTitle
        End Get
        Set(ByVal value As String)
            Me.mstr_PageTitle = value
        End Set
    End Property

    Public Property MetaKeywords() As String
        Get
            Return Me.mstr_MetaKeywords
        End Get
        Set(ByVal value As String)
            Me.mstr_MetaKeywords = value
        End Set
    End Property

    Public Property MetaDescription() As String
        Get
            Return Me.mstr_MetaDescription
        End Get
        Set(ByVal value As String)
            Me.mstr_MetaDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Applies the shared form defaults and puts the cursor in the name box; any exception here is
    ''' caught with no action, so the form still opens.
    ''' </summary>
    Private Sub frmNewTemplatePage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objFormSetUp As New FormSetUp
            Call objFormSetUp.ApplyDefaults(Me)

            Me.txtPageName.Focus()
        Catch excep As System.Exception
        End Try
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ' Upper-casing makes the check case-insensitive: "Home.AspX" yields ".ASPX" and
            ' passes, while "home.htm" yields ".HTM" and is rejected, which leaves the dialog
            ' open.
            If System.IO.Path.GetExtension(Me.txtPageName.Text.ToUpper.Trim) <> ".ASPX" Then
                MessageBox.Show("The file name must have an extension of .aspx", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Values are copied only after validation passes, so a rejected name leaves the
            ' properties unchanged.
            Me.mstr_PageName = Me.txtPageName.Text.Trim
            Me.mstr_PageTitle = Me.txtPageTitle.Text.Trim
            Me.mstr_MetaKeywords = Me.txtMetaKeywords.Text.Trim
            Me.mstr_MetaDescription = Me.txtMetaDescription.Text.Trim

            ' Setting DialogResult closes a modally shown form and returns OK to the caller, which
            ' can then read the properties.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch excep As System.Exception
            ' Logs the failure with the time, current user, database name, stack trace and any
            ' inner exception before showing the message.
            With New IG_Error
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = excep.StackTrace
                .ErrorMessage = excep.Message
                If excep.InnerException IsNot Nothing Then
                    .InnerException = excep.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(excep.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Leaving "home" turns it into "home.aspx", and "home.htm" becomes "home.htm.aspx"; a blank
    ''' box is left untouched, so OK later reports the missing extension.
    ''' </summary>
    Private Sub txtPageName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPageName.Leave
        If Me.txtPageName.Text.Trim <> "" Then
            If System.IO.Path.GetExtension(Me.txtPageName.Text.ToUpper.Trim) <> ".ASPX" Then
                ' Add the extension
                Me.txtPageName.Text = Me.txtPageName.Text & ".aspx"
            End If
        End If
    End Sub
End Class
