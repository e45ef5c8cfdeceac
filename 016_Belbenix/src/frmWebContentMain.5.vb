' Event handlers for a web content editing form: they keep the bound record, its
' access-restriction controls and several child lists in step with user actions. Drop-down edits
' are written straight into the row of DsWebContent1's first table at bsWebContent.Position. The
' two restriction check boxes share EnableDisableRestrictionUI to set which groups are enabled.
' Buttons and menu items create or delete affiliation codes, report parameters, export parameters
' and interest types through IG_ objects, then call the matching Get method. Most handlers read
' the content ID from txtContentID with CInt, so they need that box to hold an integer. Handlers
' with a Catch record the exception through IG_Error and then show its message, instead of letting
' it leave the handler.
Imports Belbenix.ImageExtensions
Imports System.ComponentModel
Imports BelreNo
Imports System.Windows.Forms
Partial Public Class frmWebContentMain
    Inherits WC_WindowsForm

#Region "ProfileControls"

    ''' <summary>
    ''' Turns the ID typed into txtProfileID into a name shown in lblProfileName. Blank or
    ''' all-whitespace text leaves the label as it was. Exactly "0" shows "None" with no lookup. Any
    ''' other text goes through CInt, so text such as "abc" throws, and the Catch records it while
    ''' the label keeps its old value.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        Try
            If txtProfileID.Text.Trim <> "" Then
                ' The check uses the untrimmed text, so only the exact string "0" takes the "None"
                ' branch; any other form of zero goes to GetProfileName.
                If txtProfileID.Text = "0" Then
                    lblProfileName.Text = "None"
                Else
                    Dim objProfile As New IG_Profile
                    lblProfileName.Text = objProfile.GetProfileName(CInt(txtProfileID.Text))
                    objProfile = Nothing
                End If
            End If
        Catch ex As Exception
            ' Shared error pattern: the local time as a string, the user name and catalog from the
            ' application instance, the stack trace and the message are set. InnerException is
            ' filled only when one exists and is otherwise left unset. RecordError runs before the
            ' message box, so the error is stored even while the box is still open.
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copying a non-blank lookup result into txtProfileID raises that box's TextChanged handler
    ''' above, which looks up and shows the profile name; this handler does no lookup of its own.
    ''' </summary>
    Private Sub txtProfileLookUpReturnTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileLookUpReturnTextBox.TextChanged
        If txtProfileLookUpReturnTextBox.Text.Trim <> "" Then
            'if we have an actual value to set the profileID Textbox to, then do that. Otherwise do nothing so we retain original value in case of error or user clicking cancel.
            txtProfileID.Text = txtProfileLookUpReturnTextBox.Text
        End If
    End Sub

#End Region

#Region "Content Access Restrictions/Affiliation Code"

    ''' <summary>
    ''' Sets enabled state from both check boxes together. grpAffiliations follows
    ''' chkRestrictForAffiliations alone, while grpAccessProperties is enabled when either box is
    ''' checked. Example: members-only checked and affiliations unchecked gives grpAffiliations
    ''' disabled and grpAccessProperties enabled; both unchecked disables both groups.
    ''' </summary>
    Private Sub EnableDisableRestrictionUI()
        Try
            Dim blnEnableGroup As Boolean = False
            If chkRestrictForMembersOnly.Checked = True Then
                blnEnableGroup = True
            Else

            End If

            If chkRestrictForAffiliations.Checked = True Then
                grpAffiliations.Enabled = True
                blnEnableGroup = True
            Else
                grpAffiliations.Enabled = False
            End If

            If blnEnableGroup = True Then
                grpAccessProperties.Enabled = True
            Else
                grpAccessProperties.Enabled = False
            End If

        Catch ex As Exception
            ' The exception is passed up to the caller; the two CheckedChanged handlers below call
            ' this method with no Try of their own.
            Throw ex
        End Try
    End Sub

#End Region

#Region "Sample Page Link Control"

    ''' <summary>
    ''' Builds the sample page URL by joining WebRoot, mstr_WebsiteRootFolder, a fixed page path and
    ''' the trimmed content ID as the ContentID query value, then hands it to Process.Start. No
    ''' separator is added between WebRoot and the folder, so any slash between them must already be
    ''' part of those values. An empty content ID gives a URL ending in "ContentID=".
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCWebContent/WebContentSamplePage.aspx?ContentID=" & txtContentID.Text.Trim)

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
#End Region

#Region "AccessProperties"

    ''' <summary>
    ''' Both check boxes route to the same method, so both are re-evaluated whichever one changed.
    ''' </summary>
    Private Sub chkRestrictForMembersOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRestrictForMembersOnly.CheckedChanged
        EnableDisableRestrictionUI()
    End Sub

    Private Sub chkRestrictForAffiliations_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRestrictForAffiliations.CheckedChanged
        EnableDisableRestrictionUI()
    End Sub

#End Region


#Region "bindingmanager curpos changed"

    ''' <summary>
    ''' Writes the chosen format into the current row, then runs the format checks. The Tables.Count
    ''' guard keeps Tables(0) from failing when the data set has no tables. With a table but no
    ''' current row (Position -1), the write is skipped but CheckForValidMediaType and
    ''' EnableDisableContentFormatDetailsControls still run.
    ''' </summary>
    Private Sub ddContentFormat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddContentFormat.SelectedIndexChanged

        Try
            If DsWebContent1.Tables.Count > 0 Then
                If bsWebContent.Position >= 0 Then

                    ' bsWebContent.Position is used directly as the row index into Tables(0).Rows,
                    ' so the binding source and the table must list the same rows in the same
                    ' order. The displayed text is stored, not SelectedValue.
                    Me.DsWebContent1.Tables(0).Rows(bsWebContent.Position).Item("ContentFormat") = Me.ddContentFormat.Text

                End If
                ' These run after the row write, so the new ContentFormat value is already in the
                ' data set when they execute.
                CheckForValidMediaType()
                EnableDisableContentFormatDetailsControls()
            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


    ''' <summary>
    ''' Stores SelectedValue as an integer in ApprovedBY. CInt of Nothing gives 0, so with no
    ''' selected value 0 is written. There is no Tables.Count check here; with no table, Tables(0)
    ''' throws and the Catch records it.
    ''' </summary>
    Private Sub ddApprovedBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddApprovedBy.SelectedIndexChanged
        Try

            If bsWebContent.Position >= 0 Then

                Me.DsWebContent1.Tables(0).Rows(bsWebContent.Position).Item("ApprovedBY") = CInt(ddApprovedBy.SelectedValue)

            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub




    ''' <summary>
    ''' Same pattern as ApprovedBY, with the same CInt rule: an empty selection writes 0 into
    ''' ContentTypeID.
    ''' </summary>
    Private Sub ddContentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddContentType.SelectedIndexChanged
        Try
            If bsWebContent.Position >= 0 Then


                Me.DsWebContent1.Tables(0).Rows(bsWebContent.Position).Item("ContentTypeID") = CInt(ddContentType.SelectedValue)

            End If


        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' ReferralType takes the drop-down's displayed text rather than SelectedValue, so the column
    ''' holds whatever string the list shows.
    ''' </summary>
    Private Sub ddReferralType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddReferralType.SelectedIndexChanged
        Try
            If bsWebContent.Position >= 0 Then

                Me.DsWebContent1.Tables(0).Rows(bsWebContent.Position).Item("ReferralType") = ddReferralType.Text


            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

#End Region

#Region "Affilication Codes"

    ''' <summary>
    ''' Adds one affiliation restriction after a Yes answer; No does nothing. The cursor is reset
    ''' after the Try block, so it returns to default after success, after No and after a caught
    ''' error.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lResult As DialogResult = New DialogResult
            lResult = MessageBox.Show("Are you sure you want to add this affiliation code access restriction?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If lResult = Windows.Forms.DialogResult.Yes Then
                Dim lobj_WebContentAffCodes As New IG_WebContentAffCodes
                ' Only the trimmed displayed text of ddAffCodes is sent as the code, not a
                ' selected value.
                lobj_WebContentAffCodes.AffCode = Me.ddAffCodes.Text.Trim
                ' If txtContentID is empty or not numeric, CInt throws here before
                ' InsertWebContentAffCodes, so nothing is inserted and the Catch runs.
                lobj_WebContentAffCodes.ContentID = CInt(txtContentID.Text)
                lobj_WebContentAffCodes.InsertWebContentAffCodes()

                ' The success message is shown before GetWebContentAffiliations runs, and neither
                ' happens if the insert throws.
                MessageBox.Show("Affiliation Restriction Added.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetWebContentAffiliations()
            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes every selected row of dgAffCodes with one delete call per row, reusing one
    ''' IG_WebContentAffCodes object and changing only its ID. Example: selected rows with IDs 4 and
    ''' 9 give two calls, for 4 then 9, in grid order. If a later call throws, earlier deletions
    ''' stay done, and the success message and GetWebContentAffiliations are skipped.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lResult As DialogResult = New DialogResult
            lResult = MessageBox.Show("Are you sure you want to delete the selected affiliation code access restriction(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If lResult = Windows.Forms.DialogResult.Yes Then
                Dim lobj_WebContentAffCodes As New IG_WebContentAffCodes

                For Each lobj_Row As Xceed.Grid.DataRow In dgAffCodes.DataRows
                    If lobj_Row.IsSelected = True Then
                        ' Needs a grid column named "ID" whose value converts to Integer; any
                        ' other value throws and ends the loop in the Catch.
                        lobj_WebContentAffCodes.ID = CType(lobj_Row.Cells("ID").Value, Integer)
                        lobj_WebContentAffCodes.DeleteWebContentAffCodes()
                    End If
                Next

                MessageBox.Show("Selected items deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetWebContentAffiliations()
            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region


#Region "Symbol Toolbar"

    ''' <summary>
    ''' Opens a new, maximized frmWebContentInsert as another child of this form's MDI parent; this
    ''' form stays open.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor

        Dim lfrm As New frmWebContentInsert
        lfrm.WindowState = FormWindowState.Maximized
        lfrm.MdiParent = Me.MdiParent
        lfrm.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same pattern as cmdNew, opening frmWebContentBrowser maximized in the shared MDI parent.
    ''' </summary>
    Private Sub cmdLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        Me.Cursor = Cursors.WaitCursor

        Dim lfrm_Browser As New frmWebContentBrowser
        lfrm_Browser.WindowState = FormWindowState.Maximized
        lfrm_Browser.MdiParent = Me.MdiParent
        lfrm_Browser.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the record whose ID is in txtContentID, then calls GetWebContent
    ''' before the confirmation message. If the delete throws, GetWebContent is not reached.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Result As DialogResult = MessageBox.Show("Are you sure you want to delete the current Web Content record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = Windows.Forms.DialogResult.Yes Then
                Dim lobj_WebContent As New IG_WebContent
                lobj_WebContent.ContentID = CInt(txtContentID.Text)
                lobj_WebContent.DeleteWebContent()

                GetWebContent()
                MessageBox.Show("Web Content Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Me.Cursor = Cursors.Default

    End Sub

#End Region


#Region "img/doc"

    ''' <summary>
    ''' The progress bar is shown before the Try and closed in Finally, so it closes whether opening
    ''' succeeds or throws. The cursor is reset only after the whole block, once the bar has closed.
    ''' </summary>
    Private Sub lnkOpenFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOpenFile.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim frm_ProgressBar As New IG_ProgressBar
        frm_ProgressBar.ShowProgressBar()

        Try

            Dim lobj_WebContent As New IG_WebContent

            ' Passes the content ID and the current user's role ID from the application instance;
            ' a non-numeric txtContentID throws in CInt before the call.
            lobj_WebContent.OpenWebContentDocumentLocally(CInt(txtContentID.Text), WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            frm_ProgressBar.CloseProgressBar()
        End Try

        Me.Cursor = Cursors.Default

    End Sub


#End Region

#Region "Tab Control handlers"

    ''' <summary>
    ''' Every tab change on either tab control calls GetWebContentChildRecords again, with no check
    ''' of which tab became active.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        Try

            GetWebContentChildRecords()


        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Same behavior as TabControl2, so switching tabs on either control reaches the same method.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try

            GetWebContentChildRecords()

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

#Region "Html Editor"
    ''' <summary>
    ''' Sends the current HTML text to HTMLEditor_EditHTML on the object returned by
    ''' GetWPFCommandObject and replaces txtHTML with the returned value, converted with CStr. If
    ''' the call throws, the Catch runs before the assignment, so txtHTML keeps its text.
    ''' </summary>
    Private Sub lnkHtmlEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHTMLEditor.Click
        Try


            txtHTML.Text = CStr(WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML(txtHTML.Text))

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub
#End Region

#Region "Report Parameters"

    ''' <summary>
    ''' Replaces the stored parameters for this content as a whole: it clears every stored row for
    ''' the content ID, then adds one row per grid row. Example: three stored rows and two grid rows
    ''' leave exactly those two in storage. If an add throws partway, the clear has already run, so
    ''' only rows added before the failure remain.
    ''' </summary>
    Private Sub cmdAcceptReportParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAcceptReportParameters.Click

        Try


            'when the user accepts, we append the rows to the datatable which is bound to the grid. a) remove from db those records b) add entire collection to db

            Dim lobj_RP As New IG_WebContentReportParameters
            ' The ID is parsed before the clear, so a non-numeric content ID throws before
            ' anything is removed.
            Dim lint_ContentId As Integer = CInt(txtContentID.Text)

            'clear table in db of all rows matching the provided content ID
            lobj_RP.ClearCurrentReportParameters(lint_ContentId)

            Dim lstr_ParameterName As String
            Dim lstr_ParameterValues As String
            'iterate over each row in grid. each row in grid now represents one record in the database
            For Each lrow As Xceed.Grid.DataRow In Me.dgReportParameters.DataRows

                ' A DBNull cell becomes an empty string through ToString, but a cell whose Value
                ' is Nothing throws here and stops the loop.
                lstr_ParameterName = lrow.Cells("ParameterName").Value.ToString
                lstr_ParameterValues = lrow.Cells("ParameterValues").Value.ToString

                lobj_RP.AddWebContentReportParameter(lint_ContentId, lstr_ParameterName, lstr_ParameterValues)

            Next
            lobj_RP = Nothing

            MessageBox.Show("Parameter changes accepted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

#Region "Export Params"

    ''' <summary>
    ''' Takes ContentID from the data set's current row, not from txtContentID; with Position -1,
    ''' Rows(-1) throws and the Catch records it. ShowDialog blocks until the dialog closes. Only an
    ''' OK result shows the message and calls GetDataExportParameters.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            Dim frm_SQLExportParam As New frmSQLExportParam
            frm_SQLExportParam.ContentID = CInt(Me.DsWebContent1.Tables(0).Rows(Me.bsWebContent.Position)("ContentID"))
            frm_SQLExportParam.ShowDialog()
            If frm_SQLExportParam.DialogResult = Windows.Forms.DialogResult.OK Then
                MessageBox.Show("Parameter saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetDataExportParameters()
            End If
        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Deletes only the first selected export parameter in grid order. After that one delete it
    ''' calls GetDataExportParameters and leaves with Exit Sub, so other selected rows are not
    ''' deleted. With no selected row the loop ends without any call, and no message is shown in
    ''' either case.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Try

            Dim result As DialogResult = MessageBox.Show("Are you sure you want to deleted the selected parameter?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                Dim lobjDE As New IG_WebContentDataExportParameters

                For Each lobj_row As Xceed.Grid.DataRow In dgDataExport.DataRows

                    If lobj_row.IsSelected = True Then

                        lobjDE.DeletedWebContentDataExportParameter(CType(lobj_row.Cells("ID").Value, Integer))
                        GetDataExportParameters()
                        Exit Sub
                    End If

                Next
            End If

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

#Region "Annonymous Web Interest"

    'Annonymous Web Interest
    Private Sub cmdAddAnnonWebInterest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAnnonWebInterest.Click
        ' Adds one interest type without asking for confirmation, linking the content ID to the
        ' selected ddAnnonymousWebInterestType value. CInt of a Nothing SelectedValue gives 0, so
        ' with nothing selected, 0 is sent as InterestTypeID. GetWebContentChildRecords runs
        ' before the success message, and an exception skips both.
        Try
            Dim lobj_InterestTypes As New IG_WebContentAnnonymousWebInterestTypes
            lobj_InterestTypes.ContentID = CInt(txtContentID.Text)
            lobj_InterestTypes.InterestTypeID = CInt(Me.ddAnnonymousWebInterestType.SelectedValue)
            lobj_InterestTypes.InsertWebContentAnnonymousWebInterestTypes()

            GetWebContentChildRecords()
            MessageBox.Show("Interest Type Added.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim lobj_Error As New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString()
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

#End Region

End Class
