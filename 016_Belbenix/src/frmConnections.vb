' Lets the user edit the database and web service connection settings stored on
' ApplicationInstance, save them, and then sign in against the Users table. Load copies the
' current settings into the controls and then sets mbol_InitialLoadComplete. Leaving either web
' root box recomputes the three service URLs shown, but only once that flag is set. Connect writes
' the edited fields back, rebuilds and saves the connection string, applies the service URLs, and
' then checks the user's credentials. It then logs the sign-in, hides the form and may show the
' invoice message dialog. Unexpected errors are recorded through IG_Error and shown in a message
' box.
Imports BelreNo.WC_ApplicationManager

Public Class frmConnections
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Stays False if Load throws partway, so ChangeWebServiceURLs does nothing in that case.
    ''' </summary>
    Private mbol_InitialLoadComplete As Boolean = False


    Private Sub frmConnections_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try
            ddDatabaseServer.Text = ApplicationInstance.Host
            txtCatalogName.Text = ApplicationInstance.InitialCatalog
            txtUsername.Text = ApplicationInstance.Username
            txtPassword.Text = ApplicationInstance.Password
            txtWCInternalWebserviceURL.Text = ApplicationInstance.WCInternalService.Url
            txtWCExternalWebserviceURL.Text = ApplicationInstance.WCExternalService.Url
            txtWCWebComponentsWebserviceURL.Text = ApplicationInstance.WCWebControlService.Url
            txtWebRoot.Text = ApplicationInstance.WebRoot
            txtSSLWebRoot.Text = ApplicationInstance.SSL_HTTPS_URL

            ' Set only after every field has been filled without an exception.
            mbol_InitialLoadComplete = True

        Catch ex As Exception

            Dim IG_Error As New IG_Error
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name
            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdConnect_Click(sender As System.Object, e As System.EventArgs) Handles cmdConnect.Click

        Cursor = Cursors.WaitCursor

        Try

            ' Only these six text fields are written back; the service URLs are applied through
            ' IG_WebserviceLocator, not read from their text boxes.
            ApplicationInstance.Host = ddDatabaseServer.Text.Trim
            ApplicationInstance.InitialCatalog = txtCatalogName.Text.Trim
            ApplicationInstance.Username = txtUsername.Text.Trim
            ApplicationInstance.Password = txtPassword.Text.Trim
            ApplicationInstance.WebRoot = txtWebRoot.Text.Trim
            ApplicationInstance.SSL_HTTPS_URL = txtSSLWebRoot.Text.Trim

            ' For example, Host "SRV1", catalog "Main", user "u1" and password "x" give "data
            ' source=SRV1;initial catalog=Main;user id=u1;password=x;Connect Timeout=360". The
            ' timeout is in seconds.
            ApplicationInstance.ConnectionString = "data source=" & ApplicationInstance.Host & ";initial catalog=" & ApplicationInstance.InitialCatalog & ";user id=" & ApplicationInstance.Username & ";password=" & ApplicationInstance.Password & ";Connect Timeout=360"
            ' Saving happens before the sign-in query, so the new settings are kept even if the
            ' sign-in later fails.
            ApplicationInstance.Save()

            Dim IG_WebserviceLocator As New IG_WebserviceLocator
            IG_WebserviceLocator.SetWebServiceURLs(False)


            MessageBox.Show("Connection changes have been applied.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Try
                Dim ig_data As New IG_Data("")
                ' Single quotes are doubled so the values stay inside the SQL literals, e.g.
                ' O'Neil becomes O''Neil. These are the application user's credentials, separate
                ' from the database login above.
                ig_data.OpenDataReader("Select * From Users Where Username = '" & Replace(txtUserUserName.Text, "'", "''") & "' AND Pass = '" & Replace(txtUserPassword.Text, "'", "''") & "'")
                Dim lint_UserCount As Integer = 0
                ' Every matching row overwrites the session user fields and saves again, so with
                ' duplicate rows the last one read wins.
                Do While ig_data.DataReader.Read()
                    lint_UserCount += 1
                    ApplicationInstance.WC_Username = ig_data.DataReader("UserName").ToString
                    ApplicationInstance.WC_UserNum = CInt(ig_data.DataReader("UserNum"))
                    ApplicationInstance.WC_UserNum = CInt(ig_data.DataReader("UserNum"))
                    ApplicationInstance.WC_FullName = ig_data.DataReader("FullName").ToString
                    ApplicationInstance.WC_LevelCode = ig_data.DataReader("LevelCode").ToString
                    ApplicationInstance.WC_Username = ig_data.DataReader("UserName").ToString
                    ApplicationInstance.WC_Password = ig_data.DataReader("Pass").ToString

                    ApplicationInstance.Save()
                Loop
                ig_data.CloseDataReader()

                ' When no row matched, only a message is shown; the form still closes with
                ' DialogResult OK below.
                If lint_UserCount > 0 Then
                    'log the connection
                    LogConnection(ApplicationInstance.WC_Username, ApplicationInstance.WC_UserNum, Date.Now.ToString)

                    ' The form is minimized and hidden before the modal invoice dialog opens, and
                    ' it is closed once that dialog returns.
                    Me.WindowState = FormWindowState.Minimized
                    Me.Visible = False

                    'check to see if there are new invoice messages
                    Try
                        ' Any failure in the invoice check is swallowed so that the sign-in still
                        ' completes.
                        Dim IG_WelraNoUtilities As New IG_WelraNoUtilities
                        If IG_WelraNoUtilities.ClientHasInvoiceMessages() = True Then
                            'show the PELNOVEL form
                            Dim lfrm_PELNOVELDialog As New frmPELNOVELDialog
                            lfrm_PELNOVELDialog.ShowDialog()

                        End If
                    Catch ex As Exception
                        'do nothing
                    End Try
                Else
                    MessageBox.Show("Your username and password are not valid", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                ' Reached only when nothing in this inner block threw.
                ig_data.Dispose()
            Catch ex As Exception
                ' This inner catch shows the error without recording it through IG_Error, and
                ' execution continues to close the form with OK.
                MessageBox.Show("Could not connect to the database" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            ' Reached for failures while saving settings or applying URLs; Close is skipped, so
            ' the form stays open.
            Dim IG_Error As New IG_Error
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name
            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Runs after both the success path and the outer catch, so the wait cursor is always
        ' cleared here.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Inserts one UsersLoggedIn row. The user number is sent as quoted text, and the date is the
    ''' caller's Date.Now.ToString string.
    ''' </summary>
    Private Sub LogConnection(ByVal Username As String, ByVal Usernum As Integer, ByVal DateLoggedIn As String)
        Try
            Dim lIgData As New IG_Data("")

            'write to database
            lIgData.ExecuteInsertCommand("Insert Into UsersLoggedIn(UserName, UserNum, LoggedInAt)Values('" & Replace(Username, "'", "''") & "', '" & Replace(Usernum.ToString, "'", "''") & "', '" & DateLoggedIn & "')", Nothing, Nothing)
            lIgData.Dispose()

        Catch ex As Exception
            ' Rethrown so that cmdConnect_Click's inner catch reports the failure.
            Throw ex
        End Try


    End Sub

    Private Sub ChangeWebServiceURLs()
        Cursor = Cursors.WaitCursor

        Try
            If mbol_InitialLoadComplete Then
                Dim lstrServer As String

                If txtSSLWebRoot.Text.Trim <> "" Then
                    lstrServer = txtSSLWebRoot.Text.Trim
                Else
                    lstrServer = txtWebRoot.Text.Trim
                End If

                ' If both roots are blank, the three URL boxes keep their current text.
                If lstrServer.Trim <> "" Then
                    Dim IG_WebserviceLocator As New IG_WebserviceLocator

                    ' Each new URL is derived from the URL currently held on ApplicationInstance,
                    ' not from the text box, so leaving a root box repeatedly recomputes from the
                    ' same base.
                    txtWCInternalWebserviceURL.Text = IG_WebserviceLocator.GetNewWebServiceURL(lstrServer, ApplicationInstance.WCInternalService.Url, False)
                    txtWCExternalWebserviceURL.Text = IG_WebserviceLocator.GetNewWebServiceURL(lstrServer, ApplicationInstance.WCExternalService.Url, False)
                    txtWCWebComponentsWebserviceURL.Text = IG_WebserviceLocator.GetNewWebServiceURL(lstrServer, ApplicationInstance.WCWebControlService.Url, False)
                End If

            End If
        Catch ex As Exception

            Dim IG_Error As New IG_Error
            IG_Error.ErrorDate = Date.Now.ToString
            IG_Error.UserName = ApplicationInstance.WC_Username
            IG_Error.DBName = ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name
            IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Both Leave handlers call the same routine, so editing either root refreshes all three URLs.
    ''' </summary>
    Private Sub txtWebRoot_Leave(sender As System.Object, e As System.EventArgs) Handles txtWebRoot.Leave
        ChangeWebServiceURLs()
    End Sub

    Private Sub txtSSLWebRoot_Leave(sender As System.Object, e As System.EventArgs) Handles txtSSLWebRoot.Leave
        ChangeWebServiceURLs()
    End Sub
End Class
