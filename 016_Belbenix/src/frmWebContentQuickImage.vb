' Shows a dialog where the user picks an image file from disk and saves it as a new web content
' record. On load it fills the content type and referral type combos from the database, and it
' hides the referral type when the license lacks advanced web content records. The lookup button
' fills the path and a title taken from the file name. Save checks that the file exists, asks for
' confirmation, inserts the record, keeps the new ContentID for the caller and then follows the
' approval settings. The load, lookup and save handlers log any exception through IG_Error and
' show its message.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Data
Imports System.IO
Imports System.Xml.Serialization
Imports BelreNo
Imports Microsoft.Dynamics.GP.eConnect

Public Class frmWebContentQuickImage
    Inherits Belbenix.WC_WindowsForm


    ''' <summary>
    ''' Stays 0 until a save inserts a record, so a caller reading ContentID after Cancel gets 0
    ''' unless an earlier save in this dialog already set it.
    ''' </summary>
    Dim mint_ContentID As Integer = 0
    ''' <summary>
    ''' Copied into every inserted record, so the caller must set ProfileID before the user saves;
    ''' otherwise records get profile 0.
    ''' </summary>
    Dim mint_ProfileID As Integer = 0


    ' Made ContentID readonly property for IG WC integration
    Public ReadOnly Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Private Sub frmWebContentQuickImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim fsu As New FormSetUp
            Dim dCache As IG_Data
            fsu.ApplyDefaults(Me)
            dCache = New IG_Data("")
            'Puts file types available in WebContent Table Into Combo
            dCache.GetDataAdapter("Select ContentType, ContentTypeID From WebContentType Order By ContentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebContentType1.Tables(0))

            ' The blank entry goes in first so the referral type can be left empty. With items "",
            ' "A" and "B", index 0 gives Text "", and save stores ReferralType "".
            ddReferralType.Items.Add("")

            dCache.OpenDataReader("Select ReferralType From Referraltype Order By ReferralType ASC")
            While dCache.DataReader.Read
                ddReferralType.Items.Add(dCache.DataReader.GetString(0))
            End While
            dCache.CloseDataReader()

            'Added to dispose of IG_Data object
            dCache.Dispose()

            ' The first content type is selected only when rows exist. With no rows, SelectedValue
            ' stays Nothing and CInt turns it into ContentTypeID 0 at save.
            If DsWebContentType1.Tables(0).Rows.Count > 0 Then  'This will give us a default value of zero for the combobox.
                ddContentType.SelectedIndex = 0
            End If


            ' This is always true, because the blank entry was added above, so the blank referral
            ' type is the default.
            If ddReferralType.Items.Count > 0 Then  'This will give us a default value of zero for the combobox.
                ddReferralType.SelectedIndex = 0
            End If

            'Program will change according to advance web content license
            Dim pm As WC_ProductLicenseManager = CType(WC_WindowsFormApplication.GetProductLicenseManager(), WC_ProductLicenseManager)
            ' This only hides the controls. Save still reads ddReferralType.Text, which stays at
            ' the blank default when the combo is hidden.
            If pm.HasAdvancedWebContentRecords() = False Then
                ddReferralType.Visible = False
                ReferralTypeLabel.Visible = False
            End If

        Catch ex As Exception
            ' The load, lookup and save handlers all log with the same error block, which records
            ' the user, database, stack trace and form name before showing the message.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdImageFileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageFileLookUp.Click
        Try
            ' Clearing FileName stops the dialog from preselecting the file chosen last time.
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtImagePath.Text = OpenFileDialog1.FileName
                ' The title is the file name without its extension. For "C:\img\logo.png",
                ' GetFileName gives "logo.png", and removing ".png" leaves "logo".
                txtImageTitle.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName).Replace(System.IO.Path.GetExtension(OpenFileDialog1.FileName), "")
            End If

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveImage.Click
        ' The wait cursor is reset on the early exit below and again after the Try block, so it is
        ' restored on success, refusal and caught errors.
        Me.Cursor = Cursors.WaitCursor
        Try

            ' An empty path makes the FileInfo constructor throw, so it ends in the catch block
            ' instead of the "valid image file" message below.
            Dim FileCheck As New FileInfo(txtImagePath.Text.Trim)

            If FileCheck.Exists = False Then
                MessageBox.Show("Please select a valid image file.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim result As DialogResult = MessageBox.Show("Are you sure you want to save the image?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If result = Windows.Forms.DialogResult.Yes Then

                Dim PBar As New IG_ProgressBar
                PBar.ShowProgressBar()

                Dim WebContent As New IG_WebContent

                ' The record starts unapproved, non-expiring and unrestricted. The date fields
                ' still get today's date even though their flags are 0.
                WebContent.Approved = 0
                WebContent.ApprovedBy = 0
                WebContent.ApprovedDate = Date.Today.ToShortDateString
                WebContent.ContentDescr = ""
                WebContent.ContentFilePath = txtImagePath.Text.Trim
                WebContent.ContentFormat = "Image"
                WebContent.ContentTitle = txtImageTitle.Text.Trim
                WebContent.ContentTypeID = CInt(ddContentType.SelectedValue)
                WebContent.DateExpires = Date.Today.ToShortDateString
                WebContent.Expires = 0
                ' GetExtension keeps the leading dot, so "logo.png" stores FileType ".png".
                WebContent.FileType = System.IO.Path.GetExtension(txtImagePath.Text.Trim)
                WebContent.HTML = ""
                WebContent.MenuText = ""
                WebContent.MetaDescription = ""
                WebContent.MetaKeywords = ""
                WebContent.PageTitle = txtImageTitle.Text.Trim
                WebContent.ProfileID = mint_ProfileID
                WebContent.ReferralType = ddReferralType.Text.Trim
                WebContent.RestrictForAffiliations = 0
                WebContent.RestrictForMembersOnly = 0
                WebContent.ContentDate = Date.Today.ToShortDateString
                WebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                WebContent.DateCreated = Date.Now.ToString
                WebContent.DateChanged = Date.Now.ToString
                If chkInternal.Checked Then
                    WebContent.Internal = 1
                Else
                    WebContent.Internal = 0
                End If
                ' After the insert the code reads the new ID from WebContent.ContentID, keeps it
                ' for the ContentID property and quotes it in every message that follows.
                WebContent.InsertWebContent(Nothing, Nothing)
                mint_ContentID = WebContent.ContentID
                PBar.CloseProgressBar()

                Dim ApprovalMessage As String = ""
                Dim SetData As New IG_Settings
                ' Settings must be loaded before GetSettingsValue is read below.
                SetData.GetSettingsData()
                'check to see if approval is required redundant is fine here.
                If CBool(SetData.GetSettingsValue("WebContent_RequireApproval")) = True Then

                    If CInt(SetData.GetSettingsValue("WebContent_ApprovalRole")) = WC_ApplicationManager.ApplicationInstance.WC_UserRoleID Then
                        Dim Result2 As DialogResult = MessageBox.Show("Your Image has been saved as a Web Content Record (ContentID " & WebContent.ContentID.ToString & ").  " & _
                                                                      "Would you like to approve this record immediately so you can begin using it right away?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Result2 = Windows.Forms.DialogResult.Yes Then
                            WebContent.ContentID = WebContent.ContentID
                            WebContent.Approved = 1
                            ' ApprovedBy takes the user number, while ChangedBy takes the user
                            ' name.
                            WebContent.ApprovedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                            WebContent.ApprovedDate = Date.Today.ToString
                            WebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            WebContent.DateChanged = Date.Now.ToString
                            ' The approval reuses the same object, so it acts on the ContentID
                            ' filled in by the insert above.
                            WebContent.ApproveWebContentRecord()

                            MessageBox.Show("Web Content Record Approved.  To insert it into your HTML simply right click in the HTML editor and choose 'Insert Web Content Image'", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("A valid user must approve this record before you are able to view it on the web or use it in the HTML editor.  Once it is approved simply right click in the HTML editor and choose 'Insert Web Content Image'", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        ' Users without the approval role get no approve option. The record stays
                        ' unapproved until a user with that role approves it.
                        ApprovalMessage = "Your Image has been saved as a Web Content record (ContentID " & WebContent.ContentID.ToString & _
                                     ").  A valid user must approve it before you are able to view it on the web or use it in the HTML editor.  Once it is approved " & _
                                     "simply right click in the HTML editor and choose 'Insert Web Content Image'"
                        MessageBox.Show(ApprovalMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ApprovalMessage = "Your Image has been saved as a Web Content record (ContentID " & WebContent.ContentID.ToString & _
                                     ").  To insert it into your HTML simply right click in the HTML editor and choose 'Insert Web Content Image'"
                    MessageBox.Show(ApprovalMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Fields are cleared only after a confirmed save. Setting DialogResult to OK
                ' closes the form when it is shown modally and tells the caller that ContentID is
                ' valid.
                txtImagePath.Text = ""
                txtImageTitle.Text = ""
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel leaves mint_ContentID unchanged and sets no other state.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
