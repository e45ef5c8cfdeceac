' Saves one local document file as a web content record through a modal dialog. On load it fills
' the content type list from WebContentType and the referral type list from ReferralType. It hides
' the referral type controls when the product license lacks advanced web content records. The
' browse button fills the path and title. Save checks that the file exists, asks for confirmation,
' inserts a record with mostly zero or blank defaults and keeps the new ID for ContentID. Settings
' then decide whether approval is required and whether the current user's role may approve at
' once.
#Region " Imports "


#End Region

Public Class frmWebContentQuickDocument
    Inherits WC_WindowsForm

#Region " Class Level Variables "

    'My Variables
    Private mint_ContentID As Integer = 0
    ''' <summary>
    ''' Copied into the new record on save, so it must be set through ProfileID before the user
    ''' saves. Otherwise 0 is stored.
    ''' </summary>
    Private mint_ProfileID As Integer = 0


#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Read-only to callers; only cmdSave_Click sets the backing field, from the ID the insert
    ''' leaves on the record object.
    ''' </summary>
    Public ReadOnly Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

#End Region



#Region " Form Event Handlers "

    Private Sub frmWebContentQuickDocument_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim objFormSetUp As New FormSetUp
            Call objFormSetUp.ApplyDefaults(Me)

            ' One data object serves both queries. Content types are ordered by name, so index 0
            ' is the alphabetically first type.
            Dim objIGData As New IG_Data("")
            'Load Content Types
            objIGData.GetDataAdapter("Select ContentType, ContentTypeID" & _
                                    " From WebContentType" & _
                                     " Order By ContentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebContentType1.Tables(0))

            ' The blank first entry lets the user leave the referral type empty. After trimming it
            ' is saved as an empty string.
            ddReferralType.Items.Add("")
            objIGData.OpenDataReader("Select ReferralType From Referraltype Order By ReferralType ASC")
            Do While objIGData.DataReader.Read()
                ddReferralType.Items.Add(objIGData.DataReader.GetString(0))
            Loop
            objIGData.CloseDataReader()
            objIGData.Dispose()

            ' Selecting index 0 only when rows exist avoids an out-of-range selection on an empty
            ' table.
            If DsWebContentType1.Tables(0).Rows.Count > 0 Then
                ddContentType.SelectedIndex = 0
            End If
            ' Always true because of the blank entry added above, so the referral type starts
            ' blank.
            If ddReferralType.Items.Count > 0 Then
                ddReferralType.SelectedIndex = 0
            End If

            Dim objPLManager As BelreNo.WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager
            ' When the controls are hidden the blank entry stays selected, so every save stores an
            ' empty referral type.
            If Not objPLManager.HasAdvancedWebContentRecords Then
                ddReferralType.Visible = False
                ReferralTypeLabel.Visible = False
            End If

        Catch ex As Exception
            'log exception to database
            Dim objIGError As New IG_Error
            ' Each handler logs the exception to the database with the user, database and form
            ' name, then shows the message and returns normally.
            objIGError.ErrorDate = DateTime.Now.ToString()
            objIGError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString()
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            'show message to user
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


#Region " Button Pressed Event Handlers "

    Private Sub cmdImageFileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageFileLookUp.Click
        Try
            ' Clearing FileName stops the dialog from opening with the previous choice
            ' preselected.
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                txtPath.Text = OpenFileDialog1.FileName
                ' The title defaults to the file name without its extension, so C:\Docs\Report.pdf
                ' gives "Report". The user can edit it before saving.
                txtTitle.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
            End If
        Catch ex As Exception
            'log exception to database
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = DateTime.Now.ToString()
            objIGError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString()
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            'show message to user
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The cursor is reset both on the early exit below and after the Try block, which covers
        ' success, a No answer and a caught exception.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty path makes the FileInfo constructor throw. That ends in the catch block
            ' with the exception message rather than the "valid document" prompt.
            Dim objFileInfo As New System.IO.FileInfo(txtPath.Text.Trim)
            If Not objFileInfo.Exists Then
                MessageBox.Show("Please select a valid document.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Dim intResponse As DialogResult = MessageBox.Show("Are you sure you want to save the document?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
                If intResponse = DialogResult.Yes Then
                    Dim objProgress As New IG_ProgressBar
                    Call objProgress.ShowProgressBar()

                    ' The record starts unapproved, unrestricted and with Expires 0. Dates are
                    ' stored as strings in the current culture's format.
                    Dim objWebContent As New IG_WebContent
                    objWebContent.Approved = 0
                    objWebContent.ApprovedBy = 0
                    objWebContent.ApprovedDate = DateTime.Today.ToShortDateString
                    objWebContent.ContentDescr = ""
                    objWebContent.ContentFilePath = txtPath.Text.Trim
                    objWebContent.ContentFormat = "Document"
                    objWebContent.ContentTitle = txtTitle.Text.Trim
                    objWebContent.ContentTypeID = CInt(ddContentType.SelectedValue)
                    objWebContent.DateExpires = DateTime.Today.ToShortDateString
                    objWebContent.Expires = 0
                    ' GetExtension keeps the leading dot, so "Report.pdf" stores ".pdf", and a
                    ' file with no extension stores "".
                    objWebContent.FileType = System.IO.Path.GetExtension(txtPath.Text.Trim)
                    objWebContent.HTML = ""
                    objWebContent.MenuText = ""
                    objWebContent.MetaDescription = ""
                    objWebContent.MetaKeywords = ""
                    objWebContent.PageTitle = txtTitle.Text.Trim
                    objWebContent.ProfileID = mint_ProfileID
                    objWebContent.ReferralType = ddReferralType.Text.Trim
                    objWebContent.RestrictForAffiliations = 0
                    objWebContent.RestrictForMembersOnly = 0
                    objWebContent.ContentDate = DateTime.Today.ToShortDateString
                    objWebContent.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                    objWebContent.DateCreated = DateTime.Now.ToString()
                    objWebContent.DateChanged = DateTime.Now.ToString()
                    ' The checkbox is stored as 1 or 0.
                    If (chkInternal.Checked) Then
                        objWebContent.Internal = 1
                    Else
                        objWebContent.Internal = 0
                    End If

                    ' After the insert, the object's ContentID holds the new record's ID, which
                    ' the messages below quote.
                    objWebContent.InsertWebContent(Nothing, Nothing)
                    mint_ContentID = objWebContent.ContentID

                    Call objProgress.CloseProgressBar()
                    Dim strMessage As String = ""
                    Dim objIGSettings As New IG_Settings
                    objIGSettings.GetSettingsData()

                    ' Setting values are converted with CBool and CInt, so a missing or
                    ' non-numeric value throws after the record is already saved. That exception
                    ' is reported by the catch block.
                    If CBool(objIGSettings.GetSettingsValue("WebContent_RequireApproval")) Then
                        ' Immediate approval is offered only when the user's role ID equals the
                        ' configured approval role. Everyone else is told that approval is still
                        ' needed.
                        If CInt(objIGSettings.GetSettingsValue("WebContent_ApprovalRole")) = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID Then
                            Dim intResponseTwo As DialogResult
                            intResponseTwo = MessageBox.Show("Your Image has been saved as a Web Content Record (ContentID " & objWebContent.ContentID.ToString & ").  Would you like to approve this record immediately so you can begin using it right away?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If intResponseTwo = DialogResult.Yes Then

                                ' Reusing the same object makes the approval target the record
                                ' just inserted.
                                objWebContent.ContentID = objWebContent.ContentID
                                objWebContent.Approved = 1
                                objWebContent.ApprovedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
                                objWebContent.ApprovedDate = DateTime.Today.ToString()
                                objWebContent.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                                objWebContent.DateChanged = DateTime.Now.ToString()
                                objWebContent.ApproveWebContentRecord()
                                MessageBox.Show("Web Content Record Approved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                            Else
                                MessageBox.Show("A valid user must approve this record before you are able to view it on the web.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            End If
                        Else
                            strMessage = "Your Document has been saved as a Web Content record (ContentID " & objWebContent.ContentID.ToString & ").  A valid user must approve it before you are able to view it on the web."
                            MessageBox.Show(strMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    Else
                        strMessage = "Your Document has been saved as a Web Content record (ContentID " & objWebContent.ContentID.ToString & ")."
                        MessageBox.Show(strMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                    End If
                    ' Setting DialogResult closes the modal dialog with OK, so the caller can read
                    ' ContentID. Declining the confirmation leaves the form open with its fields
                    ' intact.
                    txtPath.Text = ""
                    txtTitle.Text = ""

                    Me.DialogResult = Windows.Forms.DialogResult.OK

                End If
            End If
        Catch ex As Exception
            'log exception to database
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = DateTime.Now.ToString()
            objIGError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString()
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            'show message to user
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes the dialog with Cancel. ContentID stays 0 unless an earlier save in this session
        ' set it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


#End Region


End Class
