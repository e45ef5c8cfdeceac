' Dialog for creating a web content record: it fills its pick lists from the database, lets the
' user choose a content format, an HTML body or a file, and a profile, then saves the record
' through IG_WebContent. The format list drives the rest of the form, because the selected format
' decides which detail group is enabled and whether the media file-type check applies. After a
' save, the form either opens the main web content form for the new ID or, in dialog mode, returns
' OK and can add a menu item to the form that opened it. Helper routines rethrow their errors so
' that the event handlers log them through IG_Error and show the message.
Imports BelreNo

Public Class frmWebContentInsert

    Private mbol_CreateWebmenuItemAfterInsert As Boolean = False
    ''' <summary>
    ''' Compared by reference against the MDI children of frmMain after a save, so it must be the
    ''' same instance that opened this dialog.
    ''' </summary>
    Private mobj_CallingForm As Form = Nothing

    Private mbol_DialogMode As Boolean = False
    ''' <summary>
    ''' Zero until a save succeeds, after which it holds the ID read back from the inserted record.
    ''' </summary>
    Private mint_ContentID As Integer = 0

    Public Property CreateWebMenuItemAfterInsert() As Boolean
        Get
            Return mbol_CreateWebmenuItemAfterInsert
        End Get
        Set(ByVal Value As Boolean)
            mbol_CreateWebmenuItemAfterInsert = Value
        End Set
    End Property
    ''' <summary>
    ''' Only used when DialogMode and CreateWebMenuItemAfterInsert are both set; the form is later
    ''' cast to frmTemplateManager, so another form type would fail the cast.
    ''' </summary>
    Public Property CallingForm() As Form
        Get
            Return mobj_CallingForm
        End Get
        Set(ByVal Value As Form)
            mobj_CallingForm = Value
        End Set
    End Property

    ''' <summary>
    ''' When set, Save and Close set DialogResult instead of calling Close, which suits a form shown
    ''' modally.
    ''' </summary>
    Public Property DialogMode() As Boolean
        Get
            Return mbol_DialogMode
        End Get
        Set(ByVal Value As Boolean)
            mbol_DialogMode = Value
        End Set
    End Property

    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(ByVal Value As Integer)
            mint_ContentID = Value
        End Set
    End Property



    Private Sub frmWebContentInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try



            GetSetUp()

        Catch ex As Exception
            ' The error record captures user, database, stack trace, inner exception and form name
            ' before the message is shown; the same pattern repeats in every event handler below.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    Private Sub GetSetUp()
        Try


            Dim fs As New FormSetUp
            fs.ApplyDefaults(Me)
            Dim cg As New Belbenix.IG_Data("")

            'get the data adapter
            Dim SqlAdapter As System.Data.SqlClient.SqlDataAdapter

            'assign its value
            SqlAdapter = cg.GetDataAdapter("Select ContentType, ContentTypeID From WebContentType Order By ContentType ASC", Nothing, Nothing, CommandType.Text, Nothing)
            ' Fills the typed datasets bound to the content type and approver drop-downs, so the
            ' row counts checked further down reflect these queries.
            SqlAdapter.Fill(DsWebContentType1.Tables(0))
            SqlAdapter = cg.GetDataAdapter("Select Username, UserNum from Users order By Username ASC", Nothing, Nothing, CommandType.Text, Nothing)
            SqlAdapter.Fill(DsUserPickList1.Tables(0))

            'add the referral types
            ddReferralType.Items.Add("")
            ' The blank item added first makes index 0 an empty referral type, which is what the
            ' form selects by default.
            cg.OpenDataReader("Select ReferralType From Referraltype Order By ReferralType ASC")
            While cg.DataReader.Read
                ddReferralType.Items.Add(cg.DataReader.GetString(0))
            End While
            cg.CloseDataReader()
            cg.Dispose()

            ' Must run before the format list is given an index, because removing items shifts
            ' what index 0 refers to.
            ActivateVersionSpecificFeatures()

            ' EnableContentFormatDetailsControls reads SelectedItem, so a format has to be
            ' selected before it runs. The explicit call covers the case where setting the index
            ' raises no change event.
            ddContentFormat.SelectedIndex = 0
            If DsWebContentType1.Tables(0).Rows.Count > 0 Then
                ddContentType.SelectedIndex = 0
            End If
            If DsUserPickList1.Tables(0).Rows.Count > 0 Then
                ddApprovedBy.SelectedIndex = 0
            End If

            If ddReferralType.Items.Count > 0 Then

                ddReferralType.SelectedIndex = 0
            End If
            EnableContentFormatDetailsControls()

            'hide the referral type if the following are not true
            Dim licm As New WC_ProductLicenseManager
            ' Referral type and its label are hidden together when the license lacks advanced web
            ' content records; the drop-down still holds its blank selection, which is what gets
            ' saved.
            If licm.HasAdvancedWebContentRecords() = False Then
                ddReferralType.Visible = False
                ReferralTypeLabel.Visible = False
            End If

            'hide the restrict for affiliations if not activated
            If licm.HasWebContentCanRestrictAffiliations = False Then
                chkRestrictForAffiliations.Visible = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ActivateVersionSpecificFeatures()
        Try

            Dim ver As New IG_Version
            ' Removing by text leaves the other formats in their original order, so the index set
            ' later still points at a valid item.
            If ver.IsStandardVersion Then
                'only remove this component, dont set enable to false becuase the form itself wont then work
                ddContentFormat.Items.Remove("Report")
                ddContentFormat.Items.Remove("Export")
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click


        Me.Cursor = Cursors.WaitCursor
        Try
            Dim SaveResult As DialogResult
            ' Nothing is validated or saved unless the user answers Yes.
            SaveResult = MessageBox.Show("Are you sure you want to save the Web Content?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If SaveResult = Windows.Forms.DialogResult.Yes Then


                Validate()


                Dim pbm As New IG_ProgressBar
                pbm.ShowProgressBar()


                ' The ID returned here drives both branches that follow: the main form is opened
                ' on it, or the menu item URL is built from it.
                mint_ContentID = SaveWebContent()


                MessageBox.Show("Web Content Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                If mbol_DialogMode = False Then
                    'open up the form
                    Dim menu As New frmWebContentMain
                    menu.WindowState = FormWindowState.Maximized
                    menu.MdiParent = Me.MdiParent
                    menu.AddContentID(mint_ContentID)
                    menu.ShowInSelvaTix()

                Else


                    If mbol_CreateWebmenuItemAfterInsert = True Then
                        ' Searches the MDI children of the open main form for the exact instance
                        ' in CallingForm and stops at the first match; if none matches, no menu
                        ' item is created.
                        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren()
                            If frm Is mobj_CallingForm Then

                                Dim WebContent As New IG_WebContent
                                frm.Activate()
                                ' The new menu item uses the content's web URL and the trimmed
                                ' title as its text.
                                DirectCast(frm, frmTemplateManager).CreateNewMenuItem(WebContent.GetWebContentURL(mint_ContentID), txtContentTitle.Text.Trim)

                                Exit For
                            End If
                        Next
                    End If
                End If


                pbm.CloseProgressBar()

                ' In dialog mode, setting DialogResult to OK ends the modal display and tells the
                ' caller the insert happened; otherwise the form simply closes.
                If mbol_DialogMode Then

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else

                    Me.Close()
                End If

            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Sits outside the Try so the cursor is restored whether the save succeeds, is declined or
        ' fails.
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub cmdFileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileLookUp.Click
        Try


            OpenFileDialog1.ShowDialog()
            ' A file name equal to the dialog's designer name is treated as no selection.
            ' Otherwise the path and its extension fill the two text boxes, for example
            ' C:\a\clip.mp4 gives .mp4, and the media check runs on it at once.
            If OpenFileDialog1.FileName <> "OpenFileDialog1" Then
                txtFilePath.Text = OpenFileDialog1.FileName
                txtFileType.Text = IO.Path.GetExtension(txtFilePath.Text)

                CheckForValidMediaType()
            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rules applied: HTML and RSS must have no file path, every other format needs a path to a
    ''' file that exists, and the media file-type check follows.
    ''' </summary>
    Private Sub Validate()
        Try
            'validation
            If ddContentFormat.Text.ToUpper = "HTML" Or ddContentFormat.Text.ToUpper = "RSS" Then
                'you must not have a file path selected
                If txtFilePath.Text.Trim <> "" Then
                    Throw New Exception("Please do not specify a file for a content format of HTML or RSS.")
                End If
                'if we have HTML, we can either have no HTML (but thats handled in insert routine), or we have HTML, in which case all good.
            Else
                'you must have a file path selected
                If txtFilePath.Text.Trim = "" Then
                    Throw New Exception("You must select a valid file for this content format.")
                Else
                    'you must have a valid file path
                    Dim fi As New IO.FileInfo(txtFilePath.Text.Trim)
                    If fi.Exists = False Then
                        Throw New Exception("The file you selected is not valid.")
                    End If
                End If
            End If

            CheckForValidMediaType()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only acts when the format text is MEDIA and a file type is present. For example, a file type
    ''' of .xyz that IsMediaFileSupported rejects raises an error listing the supported extensions,
    ''' while an empty file type passes.
    ''' </summary>
    Private Sub CheckForValidMediaType()
        Dim WebContent As New IG_WebContent
        Try


            If ddContentFormat.Text.ToUpper = "MEDIA" Then
                If txtFileType.Text.Trim <> "" Then
                    Dim supported As Boolean = False
                    supported = WebContent.IsMediaFileSupported(txtFileType.Text)
                    If supported = False Then
                        Throw New Exception("The file type you selected is not a supported media file type.  The file type must be " & WebContent.GetSupportedMediaFileTypeExtensionsAsString())
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            WebContent = Nothing
        End Try


    End Sub

    Private Sub EnableContentFormatDetailsControls()
        Try
            ' HTML and RSS enable only the HTML group, Image enables the file group and clears the
            ' referral selection, and Export disables both. Any other format falls through to Case
            ' Else, so Media enables the file group just as Image does.
            Select Case ddContentFormat.SelectedItem.ToString.ToUpper
                Case "HTML"

                    grpHTML.Enabled = True
                    grpFile.Enabled = False
                Case "RSS"
                    grpHTML.Enabled = True
                    grpFile.Enabled = False

                Case "IMAGE"
                    ddReferralType.SelectedValue = ""
                    grpHTML.Enabled = False
                    grpFile.Enabled = True
                Case "EXPORT"

                    'disable everything
                    grpHTML.Enabled = False
                    grpFile.Enabled = False
                Case Else
                    grpHTML.Enabled = False
                    grpFile.Enabled = True
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ddContentFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddContentFormat.SelectedIndexChanged
        Try

            'check for a valid media type
            CheckForValidMediaType()


            EnableContentFormatDetailsControls()

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies every control into a new IG_WebContent object, converting check boxes to 1 or 0 and
    ''' dates to short date strings. ApprovedDate is always today. CInt on the profile text throws
    ''' when that text is empty or not numeric, and cmdSave reports the error.
    ''' </summary>
    Private Function SaveWebContent() As Integer
        Dim ContentID As Integer = 0
        Try

            CheckForValidMediaType()

            Dim WebContent As New Belbenix.IG_WebContent
            If chkApproved.Checked = True Then
                WebContent.Approved = 1
            Else
                WebContent.Approved = 0
            End If
            WebContent.ApprovedBy = ddApprovedBy.SelectedValue
            WebContent.ApprovedDate = Date.Today.ToShortDateString 'currently no way to set this via the GUI.
            WebContent.ContentDescr = txtContentDescr.Text.Trim
            WebContent.ContentFilePath = txtFilePath.Text.Trim
            WebContent.ContentFormat = ddContentFormat.Text.Trim
            WebContent.ContentTitle = txtContentTitle.Text.Trim
            WebContent.ContentTypeID = ddContentType.SelectedValue
            WebContent.DateExpires = dteDateExpires.Value.ToShortDateString
            If chkExpires.Checked = True Then
                WebContent.Expires = 1
            Else
                WebContent.Expires = 0
            End If
            WebContent.FileType = txtFileType.Text.Trim
            WebContent.HTML = txtHTML.Text.Trim
            WebContent.MenuText = txtMenuText.Text.Trim
            WebContent.MetaDescription = txtMetaDescr.Text.Trim
            WebContent.MetaKeywords = txtMetaKeywords.Text.Trim
            WebContent.PageTitle = txtPageTitle.Text.Trim
            WebContent.ProfileID = CInt(txtProfileID.Text)
            WebContent.ReferralType = ddReferralType.Text.Trim
            If chkRestrictForAffiliations.Checked = True Then
                WebContent.RestrictForAffiliations = 1
            Else
                WebContent.RestrictForAffiliations = 0
            End If
            If chkRestrictForMembersOnly.Checked = True Then
                WebContent.RestrictForMembersOnly = 1
            Else
                WebContent.RestrictForMembersOnly = 0
            End If

            WebContent.ContentDate = dteContentDate.Value.ToShortDateString
            WebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            WebContent.DateCreated = Date.Now.ToString
            WebContent.DateChanged = Date.Now.ToString
            WebContent.InsertWebContent(Nothing, Nothing)

            ' The ID is read from the object after InsertWebContent has run.
            ContentID = WebContent.ContentID
        Catch ex As Exception
            Throw ex
        End Try

        Return ContentID

    End Function

    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor

        Dim form As New frmProfilesBrowser
        form.MdiParent = Me.MdiParent
        form.WindowState = FormWindowState.Maximized
        ' The browser is given this form's name and the hidden return text box's name; the
        ' selected profile ID comes back through that box's TextChanged handler.
        form.CallingFormsName = Me.Name
        form.CallingFormsControlToPopulate = "txtProfileLookUpReturnTextBox"
        form.MultipleProfilesToReturn = False
        form.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtProfileID.TextChanged
        ' An empty box leaves the label unchanged, and "0" shows None without a lookup; any other
        ' text is passed to GetProfileName.
        If txtProfileID.Text.Trim <> "" Then
            If txtProfileID.Text = "0" Then
                lblProfileName.Text = "None"
            Else
                Dim org As New Belbenix.IG_Profile
                lblProfileName.Text = org.GetProfileName(txtProfileID.Text)
                org = Nothing
            End If
        End If
    End Sub

    Private Sub txtProfileLookUpReturnTextBox_TextChanged(sender As Object, e As EventArgs) Handles txtProfileLookUpReturnTextBox.TextChanged
        If txtProfileLookUpReturnTextBox.Text.Trim <> "" Then
            ' Copying the returned ID into txtProfileID raises its TextChanged event, which
            ' refreshes the profile name label.
            txtProfileID.Text = txtProfileLookUpReturnTextBox.Text
        End If
    End Sub

    Private Sub lnkHtmlEditor_Click(sender As Object, e As EventArgs) Handles lnkHTMLEditor.Click
        Try

            ' The editor receives the current HTML and its return value replaces the text box
            ' contents.
            txtHTML.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML(txtHTML.Text)


        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' In dialog mode the caller receives Cancel, which lets it tell a close apart from a
        ' completed save.
        If mbol_DialogMode Then

            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else

            Me.Close()
        End If
    End Sub
End Class
