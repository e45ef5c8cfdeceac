' Lists the status of recently sent faxes and opens a selected fax's image. On load, the form
' fills the credential boxes from stored fax settings and runs the status query at once. The
' Status button reruns the same query. Each query reads the row count from ddFaxItems and fills
' lstvFaxStatus with one row per returned fax. The transaction ID in each row's last column is
' what cmdViewFax_Click uses to download that fax's image. The image goes to a temp TIFF file and
' is shown in a child form.
Imports System.IO
Imports BelreNo.wsinterfax

Public Class frmFaxStatus

    Private Sub frmFaxStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        Call GetSetup()

    End Sub

    ''' <summary>
    ''' Runs when the form has closed and disposes it, so each opening of the screen needs a new
    ''' instance.
    ''' </summary>
    Private Sub frmFaxStatus_cose(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Applies the shared form defaults and copies the stored username and password into the text
    ''' boxes. The first status query runs at the end, so the form opens already filled.
    ''' </summary>
    Private Sub GetSetup()

        Dim iFormSetup As New FormSetUp
        Call iFormSetup.ApplyDefaults(Me)

        Dim iFax As New IG_Fax

        iFax.GetFaxSettings()

        txtUsername.Text = iFax.GetFaxUsername
        txtPassword.Text = iFax.GetFaxPassword

        iFax = Nothing

        Call GetFaxInfo()

    End Sub

    Private Sub cmdStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStatus.Click

        Call GetFaxInfo()

    End Sub

    ''' <summary>
    ''' Clears the list, checks that both credential fields are non-blank, and asks the web service
    ''' for up to the chosen number of fax statuses. The buttons are disabled during the call so a
    ''' second query or view cannot start before this one finishes.
    ''' </summary>
    Private Sub GetFaxInfo()

        '***
        'this function retrieves the status of the last 'faxCount' number of 
        'outbound faxes sent by 'MyCompanyID' from the InterFAX web server.
        '***

        Me.Cursor = Cursors.WaitCursor
        Dim iFax As BelreNo.wsinterfax.InterFax
        Dim iFaxStatus() As BelreNo.wsinterfax.FaxItem
        Dim iTotalFaxStatuses As Integer
        Dim iStatusesReturned As Integer
        Dim iResult As Long
        Dim vText As String
        Dim i As Integer
        Dim iFaxCount As Integer

        Try

            lstvFaxStatus.Items.Clear()

            ' Whitespace-only input counts as blank, and the method returns early with the cursor
            ' reset.
            If Trim(txtUsername.Text) = "" Then

                MessageBox.Show("You must have an interfax username to send a fax", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Cursor = Cursors.Default
                Exit Sub

            End If

            If Trim(txtPassword.Text) = "" Then

                MessageBox.Show("You must have an interfax password to send a fax", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Cursor = Cursors.Default
                Exit Sub

            End If

            cmdStatus.Enabled = False
            cmdViewFax.Enabled = False

            ' CInt throws on non-numeric dropdown text. The Catch block below logs and reports
            ' that error and turns the buttons back on.
            iFaxCount = CInt(ddFaxItems.Text)

            iFax = BelreNo.WC_ApplicationManager.ApplicationInstance.Interfax
            ReDim iFaxStatus(iFaxCount)
            vText = ""
            ' The service returns the item array plus, through its arguments, the total number of
            ' statuses, the number actually returned, and a result code.
            iFaxStatus = iFax.FaxStatus(txtUsername.Text, txtPassword.Text, 99999999, iFaxCount, iTotalFaxStatuses, iStatusesReturned, CInt(iResult))

            If Not iFaxStatus Is Nothing Then

                ' A nonzero result code is shown to the user and no rows are added. The buttons
                ' are still turned back on further down.
                If Not iResult = 0 Then

                    MessageBox.Show("Error.  Error Code" & iResult.ToString, "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    vText = "Total received: " & iStatusesReturned & " of " & iTotalFaxStatuses & _
                        "Showing TIDs: " & vbNewLine

                    ' The loop is bounded by the returned count rather than the array length, and
                    ' null entries are skipped.
                    For i = 0 To iStatusesReturned - 1

                        If Not iFaxStatus(i) Is Nothing Then

                            Dim iListViewItem As New ListViewItem
                            Dim iSubitem1 As New ListViewItem.ListViewSubItem
                            Dim iSubitem2 As New ListViewItem.ListViewSubItem
                            Dim iSubitem3 As New ListViewItem.ListViewSubItem
                            Dim iSubitem4 As New ListViewItem.ListViewSubItem

                            ' A new ListViewItem already has one subitem, which holds its own
                            ' text. Adding four more gives indices 0 to 4, so SubItems(0) sets the
                            ' row's main text and SubItems(4) holds the transaction ID.
                            iListViewItem.SubItems.Add(iSubitem1)
                            iListViewItem.SubItems.Add(iSubitem2)
                            iListViewItem.SubItems.Add(iSubitem3)
                            iListViewItem.SubItems.Add(iSubitem4)

                            Dim iFax2 As New IG_Fax
                            iListViewItem.SubItems(0).Text = iFaxStatus(i).SubmitTime.ToString
                            iListViewItem.SubItems(1).Text = iFaxStatus(i).DestinationFax.ToString
                            iListViewItem.SubItems(2).Text = iFaxStatus(i).PagesSubmitted.ToString
                            ' The status column shows the description from GetFaxStatusDescription
                            ' followed by the raw code, for example "<description> - 3".
                            iListViewItem.SubItems(3).Text = iFax2.GetFaxStatusDescription(iFaxStatus(i).Status) & " - " & iFaxStatus(i).Status.ToString
                            iListViewItem.SubItems(4).Text = iFaxStatus(i).TransactionID.ToString
                            lstvFaxStatus.Items.Add(iListViewItem)
                            iListViewItem = Nothing

                        End If

                    Next

                End If

                iFax = Nothing
                lblStatus.Text = vText
                cmdStatus.Enabled = True
                cmdViewFax.Enabled = True

            End If

        Catch ex As Exception

            ' Logs the failure with the current user, database, form name, message and stack trace
            ' before showing the base exception to the user.
            Dim iError As New IG_Error
            iError.ErrorDate = Date.Now.ToString
            iError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                iError.InnerException = ex.InnerException.ToString
            End If
            iError.FormName = Me.Name
            iError.RecordError()

            MessageBox.Show((ex.GetBaseException.ToString), "Error", _
                         MessageBoxButtons.OK, MessageBoxIcon.Error)

            cmdStatus.Enabled = True
            cmdViewFax.Enabled = True

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the account login page in the default browser. Any failure to launch is rethrown to
    ''' the caller.
    ''' </summary>
    Private Sub lnkAccountDetails_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAccountDetails.LinkClicked

        Me.Cursor = Cursors.WaitCursor

        Try

            System.Diagnostics.Process.Start("https://secure.interfax.net/en/login.html")

        Catch ex As Exception

            Throw ex

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Handles every selected row in the list, and each selected row with a non-blank transaction
    ''' ID opens its own viewer form.
    ''' </summary>
    Private Sub cmdViewFax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewFax.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            cmdViewFax.Enabled = False
            cmdStatus.Enabled = False

            Dim iFaxImage() As Byte = Nothing
            Dim vstatus As Long
            Dim lngCount As Integer
            Dim frmViewFax As frmViewFax
            For lngCount = 0 To lstvFaxStatus.Items.Count - 1
                If lstvFaxStatus.Items(lngCount).Selected = True Then
                    If Not Trim(lstvFaxStatus.Items(lngCount).SubItems(4).Text) = "" Then
                        frmViewFax = New frmViewFax
                        ' The last column's text is parsed as the integer transaction ID, and the
                        ' image bytes come back through iFaxImage. The returned status value is
                        ' kept but not checked.
                        vstatus = BelreNo.WC_ApplicationManager.ApplicationInstance.Interfax.GetFaxImage(txtUsername.Text, txtPassword.Text, CInt(Trim(lstvFaxStatus.Items(lngCount).SubItems(4).Text)), iFaxImage)

                        ' Every selected fax is written to the same temp path, so each download
                        ' overwrites the file written by the one before it.
                        Call WriteImageToFile(iFaxImage, System.IO.Path.GetTempPath() & "TempFaxImage" & ".tiff")

                        Dim img As Image = System.Drawing.Image.FromFile(System.IO.Path.GetTempPath() & "TempFaxImage.tiff")

                        ' The viewer is shown as a maximized child of this form's MDI parent.
                        frmViewFax.MdiParent = Me.MdiParent
                        frmViewFax.pictureFaxImage.Image = img

                        frmViewFax.WindowState = System.Windows.Forms.FormWindowState.Maximized
                        frmViewFax.ShowInSelvaTix()
                        img = Nothing

                    End If
                End If
            Next
            cmdViewFax.Enabled = True
            cmdStatus.Enabled = True

        Catch ex As Exception

            Throw ex

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Copies the whole byte array into a file at pTarget. FileMode.Create either creates the file
    ''' or truncates an existing one.
    ''' </summary>
    Sub WriteImageToFile(ByVal p_bSource() As Byte, ByVal pTarget As String)
        '
        '  this procedure writes the inputted byte array, p_bSource, to 
        '  the inputted location, pTarget.
        '
        Try

            Dim oFileStream As New System.IO.FileStream(pTarget, System.IO.FileMode.Create)

            Dim oMemoryStream As New MemoryStream(p_bSource)

            oMemoryStream.WriteTo(oFileStream)

            oMemoryStream.Close()
            oFileStream.Close()
            oFileStream = Nothing
            oMemoryStream = Nothing

        Catch ex As Exception

            ' The rethrow sends any I/O or null-array error back to cmdViewFax_Click.
            Throw ex

        End Try

    End Sub

End Class
