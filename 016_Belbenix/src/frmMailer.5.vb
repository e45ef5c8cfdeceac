' Checks a message and its recipient grid before sending, inserts merge placeholders into the
' message or subject, edits the recipient grid in bulk, and supplies a few small helpers around
' these. The recipient grid dgTo is the shared state. Its SendEmail, SendFax and SendMail check
' columns decide which validations cmdSend_Click applies before it hands off to SendRoutine.
' Placeholder and clipboard menu items act on mobj_SpecialFieldTextBox, which the MouseDown
' handlers point at whichever of the message or subject box was last right-clicked, so a
' right-click comes before a menu choice. The default HTML body is read from the Settings table by
' GetDefaultHTMLText and filled in only when the message box is empty.
Imports System.IO

Partial Public Class frmMailer
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Validates the form in a fixed order and calls SendRoutine only when every check passes. Each
    ''' early exit restores the default cursor first, because otherwise the wait cursor set on entry
    ''' is reset only at the end. Channel checks (fax warning, message body, sender format, HTML
    ''' tag, report file) run only if at least one grid row has that channel ticked, while subject
    ''' and sender are required for every send.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Me.Cursor = Cursors.WaitCursor

        ' As the prompt states, the flag marks a pre-determined view that was picked but whose
        ' profiles were not loaded, and answering No cancels. Answers are compared by their
        ' DialogResult enum names as strings, so "Yes" and "No" must match those member names
        ' exactly.
        If mbol_DefinedProfileSelectIsDirty = True Then
            Dim DefinedProfileWarning As String = MessageBox.Show("You have selected a Pre-Determined Data View and not loaded the profiles to receive the communication.  Do you want to continue?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
            If DefinedProfileWarning = "No" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        Dim SureAnswer As String
        SureAnswer = MessageBox.Show("Are you sure you want to send this message?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        ' Any answer other than Yes skips straight to the cursor reset at the end without sending.
        If SureAnswer = "Yes" Then
            Dim dgtoRow As Xceed.Grid.DataRow
            Dim iEmailCount As Integer = 0
            Dim iFaxCount As Integer = 0
            ' Tallies the ticked channels so the later checks know which channels are in play. A
            ' grid with no ticks gives zero for both counts and skips the fax and e-mail checks.
            For Each dgtoRow In Me.dgTo.DataRows
                If CBool(dgtoRow.Cells.Item("SendEmail").Value) = True Then iEmailCount += 1
                If CBool(dgtoRow.Cells.Item("SendFax").Value) = True Then iFaxCount += 1
            Next

            If iFaxCount > 0 Then
                Dim OKforFaxes As String = MessageBox.Show("Please note that faxes will not include attachments.  Are you sure you want to send this message?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
                If OKforFaxes = "No" Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            If iEmailCount > 0 Then
                ' A message body is required only when e-mail goes out, so a fax-only or mail-only
                ' send may have an empty body.
                If Trim(txtMessage.Text) = "" Then
                    Dim result As DialogResult
                    result = MessageBox.Show("Please include a message", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' A non-empty sender must contain both '@' and '.' somewhere in the trimmed text.
                ' For example, 'a@b' is refused for lacking a dot, while 'a.b@c' passes. An empty
                ' sender passes here but is refused by the later FROM check, which runs for every
                ' channel.
                If Trim(txtFrom.Text) <> "" Then
                    If InStr(txtFrom.Text.Trim, "@") = 0 Or InStr(txtFrom.Text.Trim, ".") = 0 Then
                        Dim result As DialogResult
                        result = MessageBox.Show("Please have a valid e-mail address in the 'FROM' field", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

                ' The test is case-insensitive and looks only for the opening '<HTML' text, so
                ' '<html>' or '<Html lang=en>' passes and a missing closing tag is not detected.
                If rdoHTML.Checked = True Then
                    If txtMessage.Text.ToUpper.Contains("<HTML") = False Then
                        Dim result As DialogResult
                        result = MessageBox.Show("When creating an HTML email message you need to include the html opening and closing tags (<html> my message </html>).", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

            End If

            ' Subject is required for every send, whatever channels are ticked.
            If Trim(txtSubject.Text) = "" Then
                Dim result As DialogResult
                result = MessageBox.Show("Please include a subject", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If Trim(txtFrom.Text) = "" Then
                Dim result As DialogResult
                result = MessageBox.Show("Please include at least one E-Mail address in the 'FROM' box", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' A contact type is needed only when the create-contact option is on;
            ' chkCreateContact_CheckedChanged keeps the drop-down disabled otherwise.
            If chkCreateContact.Checked = True Then
                If ddContactType.Text = "" Then
                    Dim result As DialogResult
                    result = MessageBox.Show("Please select a Contact Type", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            ' A batch number is required only when the defined-profile drop-down is at index 14,
            ' so reordering that list's items moves this rule to a different entry.
            If ddDefinedProfileSelect.SelectedIndex = 14 Then
                If txtBatch.Text.Trim = "" Then
                    Dim result As DialogResult
                    result = MessageBox.Show("Please enter a vaild Creation Batch Number", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            ' Standard mail needs a report path that is non-empty and also present on disk, and
            ' both failures show the same message.
            Try
                Dim iMailCount As Integer = 0
                Dim dgtoRowMail As Xceed.Grid.DataRow
                For Each dgtoRowMail In Me.dgTo.DataRows
                    If CBool(dgtoRowMail.Cells.Item("SendMail").Value) = True Then iMailCount += 1
                Next

                If iMailCount > 0 Then
                    If txtStandardMailReport.Text.Trim = "" Then
                        Dim result As DialogResult
                        result = MessageBox.Show("Please have a valid report file in the Standard Mail Options before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Else
                        ' FileInfo.Exists returns False rather than throwing for a missing file,
                        ' and it also returns False when the path names a directory.
                        Dim ReportFileItem As New FileInfo(txtStandardMailReport.Text)
                        If ReportFileItem.Exists = False Then
                            Dim result As DialogResult
                            result = MessageBox.Show("Please have a valid report file in the Standard Mail Options before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                Throw ex
            End Try

            ' Reached only after the user confirmed and every check above has passed.
            SendRoutine()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds one row to the recipient grid for a hand-typed address and links it to the first
    ''' Profile whose Email equals the typed text. Single quotes are doubled before the text is
    ''' joined into the SQL literal, so O'Neil becomes O''Neil. The new row is created before the
    ''' lookup runs.
    ''' </summary>
    Private Sub cmdAddManualEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddManualEmail.Click
        Dim MyRow As Xceed.Grid.DataRow = Me.dgTo.DataRows.AddNew()

        Dim AppConnectionString As String = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Dim objLookupProfile = New IG_Data(AppConnectionString)
        Dim iManualEmailProfileID As Integer = CInt(objLookupProfile.ExecuteScalarCommand("Select TOP 1 Profile.ProfileID from Profile where Profile.Email = '" & txtManualEmail.Text.ToString.Replace("'", "''") & "'", IG_Data.ExpectedType.NumberType, Nothing, Nothing))

        ' The fax and mail ticks are set to False and Fax to an empty string, so the counters in
        ' cmdSend_Click count this row only for e-mail.
        MyRow.BeginEdit()
        MyRow.Cells("ProfileName").Value = txtManualEmailName.Text
        MyRow.Cells("Email").Value = txtManualEmail.Text
        MyRow.Cells("SendEmail").Value = True
        MyRow.Cells("SendFax").Value = False
        MyRow.Cells("SendMail").Value = False
        MyRow.Cells("Fax").Value = ""
        MyRow.Cells("ProfileID").Value = iManualEmailProfileID
        MyRow.EndEdit()
    End Sub

    ''' <summary>
    ''' Each placeholder item writes its double-bracketed token over the current selection, or at
    ''' the caret when nothing is selected, in whichever box mobj_SpecialFieldTextBox points to.
    ''' </summary>
    Private Sub mnuFName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFName.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[FIRSTNAME]]"
    End Sub

    Private Sub mnuLName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLName.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[LASTNAME]]"
    End Sub

    Private Sub mnuAddress1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddress1.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[ADDRESS1]]"
    End Sub

    Private Sub mnuAddress2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddress2.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[ADDRESS2]]"
    End Sub

    Private Sub mnuCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCity.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[CITY]]"
    End Sub

    Private Sub mnuState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuState.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[STATE]]"
    End Sub

    Private Sub mnuZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZip.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[ZIP]]"
    End Sub

    Private Sub mnuHomePhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHomePhone.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[HOMEPHONE]]"
    End Sub

    Private Sub mnuWorkPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWorkPhone.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[WORKPHONE]]"
    End Sub

    Private Sub mnuEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmail.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[EMAIL]]"
    End Sub

    Private Sub mnuFax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFax.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[FAX]]"
    End Sub

    Private Sub mnuWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebsite.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[WEBSITE]]"
    End Sub

    ''' <summary>
    ''' The handler's name differs from the control it handles (mnuOpenInvoicesLink); the Handles
    ''' clause, not the name, does the binding.
    ''' </summary>
    Private Sub mnuOpenInvoiceLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenInvoicesLink.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[OPENINVOICESLINK]]"
    End Sub

    Private Sub mnuPortalLoginLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPortalLoginLink.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[PORTALLOGINLINK]]"
    End Sub

    ''' <summary>
    ''' The numbered MenuItem handlers below follow the same pattern; the token each one writes, not
    ''' the item's name, identifies the field.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[REPORTNAME]]"
    End Sub
    ''' <summary>
    ''' Cut: copies the selection to the clipboard, then removes it by writing an empty string over
    ''' it.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Clipboard.SetDataObject(mobj_SpecialFieldTextBox.SelectedText)
        mobj_SpecialFieldTextBox.SelectedText = ""
    End Sub

    ''' <summary>
    ''' Copy only; the text box is left unchanged.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Clipboard.SetDataObject(mobj_SpecialFieldTextBox.SelectedText)
    End Sub

    ''' <summary>
    ''' Paste: asks for string data with conversion allowed and does nothing when the clipboard
    ''' holds no text, so pasting an image leaves the box untouched.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        If (Clipboard.GetDataObject.GetData(DataFormats.StringFormat, True)) IsNot Nothing Then
            mobj_SpecialFieldTextBox.SelectedText = Clipboard.GetDataObject.GetData(DataFormats.StringFormat, True).ToString
        End If
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[TODAYSHORTDATE]]"
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[TODAYLONGDATE]]"
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[TODAYDAYNAME]]"
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[UNSUBSCRIBELINK]]"
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[BUSINESSCONNECTREQUESTLINK]]"
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[PROFILEUPDATELINK]]"
    End Sub

    ''' <summary>
    ''' Shows the instruction first and then inserts the token with SurveyID=0, which the user must
    ''' edit to a real ID. The trailing '~' is part of the token, as the example shows.
    ''' </summary>
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Dim result As DialogResult
        result = MessageBox.Show("When inserting a Survey Link you must replace the SurveyID=0 portion of the link with the actual ID of the Survey you wish to include in the link.  EXAMPLE: [[SURVEYLINK_SURVEYID=142~]]", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        mobj_SpecialFieldTextBox.SelectedText = "[[SURVEYLINK_SURVEYID=0~]]"
    End Sub

    ''' <summary>
    ''' Fixes the date range into the text at insert time, from 30 days before today up to today, in
    ''' the current culture's short date format. STARTDATE is therefore today minus 30 days and
    ''' ENDDATE is today, a span of 31 calendar days counting both ends.
    ''' </summary>
    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[REFERRALREPORTLINK_STARTDATE=" & Date.Today.AddDays(-30).ToShortDateString & "_ENDDATE=" & Date.Today.ToShortDateString & "~]]"
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[AFFILIATIONUPDATELINK]]"
    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[ENCRYPTEDPROFILEID]]"
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[SOCIALMEDIAUPDATELINK]]"
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[EXTERNALID]]"
    End Sub

    ''' <summary>
    ''' Same pattern as the survey link, an instruction followed by a token with ID 0 for the user
    ''' to replace, except that this token has no trailing '~'.
    ''' </summary>
    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        Dim result As DialogResult
        result = MessageBox.Show("When inserting a Custom Field you must replace the CUSTOMFIELD_ID=0 portion of the link with the actual ID of the Custom Field you wish to include in the link.  EXAMPLE: [[CUSTOMFIELD_ID=142]]", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        mobj_SpecialFieldTextBox.SelectedText = "[[CUSTOMFIELD_ID=0]]"
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[DUESMONTH]]"
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[DUESAMOUNT]]"
    End Sub

    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[MEMBERSHIPLEVEL]]"
    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[NUMBEROFUNITS]]"
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[PROFILETYPE]]"
    End Sub

    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[MANAGEMENTCOMPANY]]"
    End Sub

    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[OWNER]]"
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[MAILINGADDRESS]]"
    End Sub

    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        mobj_SpecialFieldTextBox.SelectedText = "[[BILLINGADDRESS]]"
    End Sub

    ''' <summary>
    ''' Right-clicking the message or subject box makes it the target of the placeholder and
    ''' clipboard menus. Left clicks leave the target unchanged, so the menus keep acting on
    ''' whichever box was right-clicked last.
    ''' </summary>
    Private Sub txtMessage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMessage.MouseDown
        If e.Button = MouseButtons.Right Then
            mobj_SpecialFieldTextBox = txtMessage
        End If
    End Sub

    Private Sub txtSubject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSubject.MouseDown
        If e.Button = MouseButtons.Right Then
            mobj_SpecialFieldTextBox = txtSubject
        End If
    End Sub

    ''' <summary>
    ''' Marks every grid row as selected; following it with MenuItem15 removes all rows.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim i As Integer
        For i = 0 To CInt(dgTo.DataRows.Count) - 1
            dgTo.DataRows.Item(i).IsSelected = True
        Next
    End Sub

    ''' <summary>
    ''' Removes selected rows while walking by index. After a removal the later rows shift down one
    ''' place, so the index is stepped back and the end bound lowered. For example, with rows
    ''' A,B,C,D and B and C selected: B is removed at index 1, C moves into index 1 and is checked
    ''' again and removed, D is then kept, and the loop stops with A and D left.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim i As Integer = 0
        Dim iLastRow As Integer = CInt(dgTo.DataRows.Count) - 1
        Do While i <= iLastRow
            If dgTo.DataRows.Item(i).IsSelected = True Then
                dgTo.DataRows.Item(i).Remove()
                i = i - 1
                iLastRow = iLastRow - 1
            End If
            i = i + 1
        Loop
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim i As Integer
        For i = 0 To CInt(dgTo.DataRows.Count) - 1
            dgTo.DataRows.Item(i).IsSelected = False
        Next
    End Sub

    ''' <summary>
    ''' Refreshes Email and Fax for selected rows whose ProfileID is positive, using the first
    ''' PROFILE_VIEW row's MC_Email and MC_Fax. An empty value from the view keeps the grid's
    ''' existing value rather than blanking it. Rows with a ProfileID of 0 or less are skipped, and
    ''' a database NULL in either column makes GetString throw.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim i As Integer
            Dim MyData As New IG_Data("")
            Dim MyProgressBar As New IG_ProgressBar

            MyProgressBar.ShowProgressBar()

            For i = 0 To CInt(dgTo.DataRows.Count) - 1
                If dgTo.DataRows.Item(i).IsSelected Then
                    If CInt(dgTo.DataRows(i).Cells.Item("ProfileID").Value) > 0 Then
                        MyData.OpenDataReader("Select top 1 MC_Email, MC_Fax From PROFILE_VIEW Where Profile_ProfileID = " & CInt(dgTo.DataRows(i).Cells.Item("ProfileID").Value).ToString)
                        Do While MyData.DataReader.Read
                            If MyData.DataReader.GetString(0) <> "" Then dgTo.DataRows(i).Cells.Item("Email").Value = MyData.DataReader.GetString(0)
                            If MyData.DataReader.GetString(1) <> "" Then dgTo.DataRows(i).Cells.Item("Fax").Value = MyData.DataReader.GetString(1)
                        Loop

                        MyData.CloseDataReader()
                    End If
                End If
            Next

            ' The reader is opened and closed once per row on the same IG_Data object, which is
            ' disposed only after the whole loop finishes.
            MyData.Dispose()

            MyProgressBar.CloseProgressBar()
        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim MyIGexport As New IG_ExcelExport
        MyIGexport.CreateExcelFileFromXceedGrid(Me.dgTo)
        MyIGexport = Nothing
        Exit Sub
    End Sub

    ''' <summary>
    ''' Keeps the contact type drop-down usable only while contacts are to be created, which matches
    ''' the check in cmdSend_Click.
    ''' </summary>
    Private Sub chkCreateContact_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreateContact.CheckedChanged
        If chkCreateContact.Checked = True Then
            ddContactType.Enabled = True
        Else
            ddContactType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the picker pre-filled with a report under the application's Reports folder. Whatever
    ''' FileName holds after the dialog closes is copied to the text box, and cmdSend_Click later
    ''' checks that the file exists before any standard-mail send.
    ''' </summary>
    Private Sub cmdStandardMailReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdStandardMailReport.Click
        OpenFileDialog2.Multiselect = False
        OpenFileDialog2.FileName = System.Windows.Forms.Application.StartupPath() & "\Reports\private_Revenue_Invoices.rpt"
        OpenFileDialog2.Filter = "Report Files (*.rpt)|*.rpt"
        OpenFileDialog2.ShowDialog()
        txtStandardMailReport.Text = OpenFileDialog2.FileName
    End Sub

    ''' <summary>
    ''' The six bulk handlers below set one channel column to True or False on every row, each
    ''' change inside BeginEdit and EndEdit so the grid commits it row by row. MenuItem21 and
    ''' MenuItem2 act on SendEmail, MenuItem22 and MenuItem1 on SendFax, and MenuItem23 and
    ''' MenuItem24 on SendMail.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Try
            For Each dgtoRow As Xceed.Grid.DataRow In Me.dgTo.DataRows
                dgtoRow.BeginEdit()
                dgtoRow.Cells.Item("SendEmail").Value = True
                dgtoRow.EndEdit()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            For Each dgtoRow As Xceed.Grid.DataRow In Me.dgTo.DataRows
                dgtoRow.BeginEdit()
                dgtoRow.Cells.Item("SendEmail").Value = False
                dgtoRow.EndEdit()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Try
            For Each dgtoRow As Xceed.Grid.DataRow In Me.dgTo.DataRows
                dgtoRow.BeginEdit()
                dgtoRow.Cells.Item("SendFax").Value = True
                dgtoRow.EndEdit()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            For Each dgtoRow As Xceed.Grid.DataRow In Me.dgTo.DataRows
                dgtoRow.BeginEdit()
                dgtoRow.Cells.Item("SendFax").Value = False
                dgtoRow.EndEdit()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Try
            For Each dgtoRow As Xceed.Grid.DataRow In Me.dgTo.DataRows
                dgtoRow.BeginEdit()
                dgtoRow.Cells.Item("SendMail").Value = True
                dgtoRow.EndEdit()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Try
            For Each dgtoRow As Xceed.Grid.DataRow In Me.dgTo.DataRows
                dgtoRow.BeginEdit()
                dgtoRow.Cells.Item("SendMail").Value = False
                dgtoRow.EndEdit()
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns COM_DefaultHTMLMessage from Settings using the form's SqlCommand1 and
    ''' SqlConnection1. Every row is read and the last one wins, an empty table yields an empty
    ''' string, and a NULL value makes GetString throw. The Finally block closes the connection if
    ''' an error left it open, so the shared connection is not left open for the next caller.
    ''' </summary>
    Private Function GetDefaultHTMLText() As String
        Dim sDefaultHTMLText As String = ""

        Try
            SqlCommand1.CommandText = "Select COM_DefaultHTMLMessage From Settings"
            SqlConnection1.Open()

            Dim SqlDataReader1 As SqlClient.SqlDataReader
            SqlDataReader1 = SqlCommand1.ExecuteReader

            Do While SqlDataReader1.Read
                sDefaultHTMLText = SqlDataReader1.GetString(0)
            Loop

            SqlDataReader1.Close()
            SqlConnection1.Close()

            Return sDefaultHTMLText

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    Private Sub rdoHTML_CheckedChanged(sender As Object, e As EventArgs) Handles rdoHTML.CheckedChanged
        ' Ignored until the form reports its initial load complete, so setting the radio button
        ' during setup neither fills nor clears the message.
        If mbol_InitialLoadComplete = False Then Exit Sub

        ' Choosing HTML fills an empty body with the default HTML. Leaving HTML clears the body
        ' outright, discarding any typed text.
        If rdoHTML.Checked = True Then
            If txtMessage.Text = "" Then
                txtMessage.Text = GetDefaultHTMLText()
            End If
        Else
            txtMessage.Text = ""
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Matches the tab by its caption text, so renaming the tab stops this from running. The
        ' default HTML is loaded into an empty body whether or not HTML mode is selected.
        If TabControl1.SelectedTab.Text = "Message" Then
            If txtMessage.Text = "" Then
                txtMessage.Text = GetDefaultHTMLText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite the TextChanged name, this is bound to Enter, so the box is emptied each time it
    ''' gains focus and any earlier value is lost when the user returns to it. The handlers that
    ''' follow do the same for their own boxes.
    ''' </summary>
    Private Sub txtALTReportName_TextChanged(sender As Object, e As EventArgs) Handles txtALTReportName.Enter
        txtALTReportName.Text = ""
    End Sub

    Private Sub txtALTAddress1_TextChanged(sender As Object, e As EventArgs) Handles txtALTAddress1.Enter
        txtALTAddress1.Text = ""
    End Sub

    Private Sub txtALTEmail_TextChanged(sender As Object, e As EventArgs) Handles txtALTEmail.Enter
        txtALTEmail.Text = ""
    End Sub

    Private Sub txtALTHomePhone_TextChanged(sender As Object, e As EventArgs) Handles txtALTHomePhone.Enter
        txtALTHomePhone.Text = ""
    End Sub

    Private Sub txtALTWorkPhone_TextChanged(sender As Object, e As EventArgs) Handles txtALTWorkPhone.Enter
        txtALTWorkPhone.Text = ""
    End Sub

    Private Sub txtALTFax_TextChanged(sender As Object, e As EventArgs) Handles txtALTFax.Enter
        txtALTFax.Text = ""
    End Sub

    Private Sub txtALTWebsite_TextChanged(sender As Object, e As EventArgs) Handles txtALTWebsite.Enter
        txtALTWebsite.Text = ""
    End Sub

    Private Sub txtALTExternalID_Enter(sender As Object, e As EventArgs) Handles txtALTExternalID.Enter
        txtALTExternalID.Text = ""
    End Sub

    Private Sub txtALTCustFieldValue_Enter(sender As Object, e As EventArgs) Handles txtALTCustField.Enter
        txtALTCustField.Text = ""
    End Sub

    Private Sub txtALTOpenInvoicesLink_TextChanged(sender As Object, e As EventArgs) Handles txtALTOpenInvoicesLink.Enter
        txtALTOpenInvoicesLink.Text = ""
    End Sub

    Private Sub txtALTDuesAnchorMonth_Enter(sender As Object, e As EventArgs) Handles txtALTDuesAnchorMonth.Enter
        txtALTDuesAnchorMonth.Text = ""
    End Sub

    Private Sub txtALTDuesAmount_Enter(sender As Object, e As EventArgs) Handles txtALTDuesAmount.Enter
        txtALTDuesAmount.Text = ""
    End Sub

    Private Sub txtALTMembershipLevel_Enter(sender As Object, e As EventArgs) Handles txtALTMembershipLevel.Enter
        txtALTMembershipLevel.Text = ""
    End Sub

    Private Sub txtALTNoOfUnits_Enter(sender As Object, e As EventArgs) Handles txtALTNoOfUnits.Enter
        txtALTNoOfUnits.Text = ""
    End Sub

    Private Sub txtALTProfileType_Enter(sender As Object, e As EventArgs) Handles txtALTProfileType.Enter
        txtALTProfileType.Text = ""
    End Sub

    Private Sub txtALTManagementCo_Enter(sender As Object, e As EventArgs) Handles txtALTManagementCo.Enter
        txtALTManagementCo.Text = ""
    End Sub

    Private Sub txtALTOwner_Enter(sender As Object, e As EventArgs) Handles txtALTOwner.Enter
        txtALTOwner.Text = ""
    End Sub
End Class
