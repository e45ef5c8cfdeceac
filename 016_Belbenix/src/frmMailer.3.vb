' Builds the recipient list, attachments and mail settings for a message-sending form. On load,
' the connection string is set first and then GetSetUp fills the contact-type and delivery-method
' lists, reads the saved SMTP values and shows or hides tabs and menu items by license and system
' settings. The two PopulateListView overloads query the Profile table and add one grid row per
' recipient, with per-channel send flags taken from the profile's preference and opt-out fields.
' Every query method reuses the shared SqlConnection1 and SqlCommand1, opening and closing the
' connection itself. Attachments are kept as list items whose size text is read back to enforce a
' total-size cap.
Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel
Imports BelreNo
Imports Belbenix_ConstantContact
Imports SyvaLio

Partial Public Class frmMailer
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Plain accessors over mbol_SendEmail and, below, mbol_SendFax; neither adds any logic.
    ''' </summary>
    Public Property SendEmail() As Boolean
        Get
            Return mbol_SendEmail
        End Get
        Set(ByVal value As Boolean)
            mbol_SendEmail = value
        End Set
    End Property

    Public Property SendFax() As Boolean
        Get
            Return mbol_SendFax
        End Get
        Set(ByVal value As Boolean)
            mbol_SendFax = value
        End Set
    End Property
    ''' <summary>
    ''' The connection string must be assigned before GetSetUp, because GetContactTypes opens
    ''' SqlConnection1 during setup.
    ''' </summary>
    Private Sub frmMailer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Disposes the form once it has closed, so the instance is not reused after closing.
    ''' </summary>
    Private Sub frmMailer_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Runs once from Load. Each later step depends on controls filled by earlier ones, and the
    ''' final flag is set only if nothing before it throws.
    ''' </summary>
    Private Sub GetSetUp()
        ' The menu must be assigned before the loop below, which walks
        ' txtMessage.ContextMenu.MenuItems.
        txtMessage.ContextMenu = ContextMenu2

        Dim pobj_FormSetUp As New FormSetUp()
        pobj_FormSetUp.ApplyDefaults(Me)

        'Remove Belbenix HTML Editor on spell correct context
        For Each mi As System.Windows.Forms.MenuItem In txtMessage.ContextMenu.MenuItems
            ' The match is a case-insensitive substring test, and Exit For means only the first
            ' matching item is rewired.
            If mi.Text.ToLower().Contains("internal html editor") Then
                ' RemoveHandler only detaches a delegate bound to this same FormSetUp instance; a
                ' handler bound to another instance would stay attached alongside the new one.
                RemoveHandler mi.Click, AddressOf pobj_FormSetUp.HTMLEditorLaunch
                ' txtSubject is given the same ContextMenu2, so this one rewired item serves both
                ' boxes, and InternalHTMLEditorMenuClick tells them apart by SourceControl.
                AddHandler mi.Click, AddressOf InternalHTMLEditorMenuClick
                Exit For
            End If
        Next


        Dim gobj_WebUtilities1 As New IG_WebUtilities
        Me.mstr_WebsiteRootFolder = gobj_WebUtilities1.GetWebsiteRootFolder

        'Setup Subject Line
        txtSubject.ContextMenu = ContextMenu2

        'Fill the ContactType Combo
        GetContactTypes()

        'Get Default From Email
        If txtFrom.Text = "" Then
            ' These defaults fill only empty fields, so values set by a caller before Load are
            ' kept.
            txtFrom.Text = WC_ApplicationManager.ApplicationInstance.WC_Email.Trim
        End If

        'Get Default From Name
        If txtFromName.Text = "" Then
            txtFromName.Text = WC_ApplicationManager.ApplicationInstance.WC_FullName.Trim
        End If

        'Get Default Send Confirmatin Email
        If txtSendConfirmationEmail.Text = "" Then
            txtSendConfirmationEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email.Trim
        End If

        'Set Normal as default Priority
        ddPriority.SelectedIndex = 1

        'Populate Defiend Profile View Combo
        PopulateDataViewsDataset("")

        ' Index 0 assumes PopulateDataViewsDataset has put at least one entry in the combo.
        ddDefinedProfileSelect.SelectedIndex = 0

        ' Must run before SelectedValue is set from COM_SMTPDeliveryMethod, so the stored code 0,
        ' 1 or 2 has a row to match.
        LoadSMTPDeliveryMethodDataset()

        'Get the Settings Values
        Dim gobj_IG_Settings1 As New IG_Settings
        ' Settings are loaded once here and then read by key. CBool and CInt below require each
        ' stored value to be convertible.
        gobj_IG_Settings1.GetSettingsData()

        txtSMTPServer.Text = gobj_IG_Settings1.GetSettingsValue("COM_SMTPServer").ToString
        txtSMTPUsername.Text = gobj_IG_Settings1.GetSettingsValue("COM_SMTPUsername").ToString
        txtSMTPPassword.Text = gobj_IG_Settings1.GetSettingsValue("COM_SMTPPassword").ToString
        txtSMTPDomain.Text = gobj_IG_Settings1.GetSettingsValue("COM_SMTPDomain").ToString
        txtSMTPPOrt.Text = gobj_IG_Settings1.GetSettingsValue("COM_SMTPPort").ToString
        txtSMTPIckupLocation.Text = gobj_IG_Settings1.GetSettingsValue("COM_SMTPPickupLocation").ToString
        chkSMTPUseLocalNetworkCredentials.Checked = CBool(gobj_IG_Settings1.GetSettingsValue("COM_SMTPUseWindowsUserCredentials"))
        chkEnableSSL.Checked = CBool(gobj_IG_Settings1.GetSettingsValue("COM_SMTPEnableSSL"))
        ddSMTPDeliveryMethod.SelectedValue = CInt(gobj_IG_Settings1.GetSettingsValue("COM_SMTPDeliveryMethod"))
        chkSendLocally.Checked = CBool(gobj_IG_Settings1.GetSettingsValue("COM_SMTPSendLocally"))

        'Set status of pick up location based on value of SMTPDileverymethod
        If CInt(ddSMTPDeliveryMethod.SelectedValue) = 0 Then
            txtSMTPIckupLocation.Enabled = False
        Else
            txtSMTPIckupLocation.Enabled = True
        End If

        ''Disable Credentials
        If chkSMTPUseLocalNetworkCredentials.Checked = True Then
            txtSMTPPassword.Enabled = False
            txtSMTPUsername.Enabled = False
            txtSMTPDomain.Enabled = False
        Else
            txtSMTPPassword.Enabled = True
            txtSMTPUsername.Enabled = True
            txtSMTPDomain.Enabled = True
        End If
        ' Unused tabs are removed outright rather than hidden, so later code cannot select them.
        If WC_ApplicationManager.ApplicationInstance.SystemSettings.UsesExactTarget = True Then
            GetExactTargetLinks()
        Else
            TabControl1.TabPages.Remove(tpExactTarget)
        End If

        ' Each license flag is checked on its own. A missing license hides the matching controls;
        ' nothing is ever made visible here.
        Dim gobj_ProductLicenseManager As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()

        If gobj_ProductLicenseManager.HasBelbenixLocal() = False Then
            MenuItem33.Visible = False
        End If

        Dim gobj_WC_ProductLicenseManager As New WC_ProductLicenseManager
        If gobj_WC_ProductLicenseManager.HasCommunicatorDelayedSend() = False Then
            Me.grpMailCommands.Visible = False
        End If

        If gobj_WC_ProductLicenseManager.HasHtmlTemplates() = False Then
            Me.MenuItem32.Visible = False
            chkReplaceGenalAndMainContactInfo.Visible = False
        End If

        ' Hiding chkSendLocally does not clear the Checked value loaded from COM_SMTPSendLocally,
        ' and both SendRoutine and the attachment size check still read it.
        If gobj_WC_ProductLicenseManager.HasCommunicatorSmtp() = False Then
            Me.chkSendLocally.Visible = False
            TabControl2.Controls.Remove(TabPage7)
            chkKeepCommunicatorOpen.Visible = False
        End If

        Dim pobj_InformzUsernameValue As Object = gobj_IG_Settings1.GetSettingsValue("Informz_Username")

        ' Trim is called late-bound on the Object value. The tab and its docked control are built
        ' at run time and appended after the tabs already in TabControl1.
        If Not pobj_InformzUsernameValue Is Nothing AndAlso pobj_InformzUsernameValue.trim <> "" Then
            'tpInformzTab
            Dim tpInformzTab As New TabPage
            tpInformzTab.Name = "tpInformzTab"
            tpInformzTab.Text = "Informz Manual Sync"
            Dim ucInformzManualSync1 As New ucInformzManualSync
            ucInformzManualSync1.Margin = New Padding(3, 3, 10, 3)
            ucInformzManualSync1.Dock = DockStyle.Fill
            tpInformzTab.Controls.Add(ucInformzManualSync1)
            TabControl1.TabPages.Add(tpInformzTab)
        End If

        ' Failures in these two calls are shown in a message box and setup carries on, whereas
        ' errors in the other steps propagate out of Load.
        If WC_ApplicationManager.ApplicationInstance.SystemSettings.UsesConstantContact = True Then
            Try
                GetConstantContactLinks()
                PopulateConstantContactData()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Constant Contact Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            TabControl1.TabPages.Remove(tpConstantContact)
        End If

        ' Non-apartment associations lose TabPage8 and menu items 39 through 43 together.
        If WC_AssociationInfoManager.IsApartmentAssociation() = False Then
            TabControl2.TabPages.Remove(TabPage8)
            MenuItem39.Visible = False
            MenuItem40.Visible = False
            MenuItem41.Visible = False
            MenuItem42.Visible = False
            MenuItem43.Visible = False
        End If

        ' ToLower makes the datacenter comparison case-insensitive; only then does the label read
        ' UTC.
        If WC_ApplicationManager.ApplicationInstance.Server1_Datacenter.ToLower = "aws" Then
            Label42.Text = "UTC"
        End If

        ' Set last, so it stays unset if any earlier step threw.
        mbol_InitialLoadComplete = True
    End Sub

    ''' <summary>
    ''' Adds the three fixed rows whose column 0 codes are the values stored in
    ''' COM_SMTPDeliveryMethod. It does not clear the table first, so a second call would duplicate
    ''' the rows.
    ''' </summary>
    Private Sub LoadSMTPDeliveryMethodDataset()
        Try
            Dim drNewDeliveryMethod1 As DataRow = dsSMTPDeliveryMethod.Tables(0).NewRow()
            Dim drNewDeliveryMethod2 As DataRow = dsSMTPDeliveryMethod.Tables(0).NewRow()
            Dim drNewDeliveryMethod3 As DataRow = dsSMTPDeliveryMethod.Tables(0).NewRow()

            drNewDeliveryMethod1(0) = 0
            drNewDeliveryMethod1(1) = "Email is sent via network to an SMTP Server (Default)"

            drNewDeliveryMethod2(0) = 1
            drNewDeliveryMethod2(1) = "Email is copied to the IIS pick up directory for delivery"

            drNewDeliveryMethod3(0) = 2
            drNewDeliveryMethod3(1) = "Email is copied to a specified directory for an external application to deliver"

            dsSMTPDeliveryMethod.Tables(0).Rows.Add(drNewDeliveryMethod1)
            dsSMTPDeliveryMethod.Tables(0).Rows.Add(drNewDeliveryMethod2)
            dsSMTPDeliveryMethod.Tables(0).Rows.Add(drNewDeliveryMethod3)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Fills ddContactType in alphabetical order from the ContactType table and selects the first
    ''' entry only when at least one row came back.
    ''' </summary>
    Private Sub GetContactTypes()
        Try
            SqlCommand1.CommandText = "Select ContactType From ContactType Order By ContactType ASC"
            SqlConnection1.Open()
            Dim RS As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While RS.Read
                ddContactType.Items.Add(RS("ContactType").ToString)
            End While
            RS.Close()
            SqlConnection1.Close()

            If ddContactType.Items.Count > 0 Then
                ddContactType.SelectedIndex = 0
            End If

        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Each row read overwrites txtFrom, so with several rows the last one wins. With no rows,
    ''' txtFrom keeps its current text.
    ''' </summary>
    Private Sub GetAssocEmail()
        Try
            SqlCommand1.CommandText = "Select Email From AssociationInfo"
            SqlConnection1.Open()
            Dim RS As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While RS.Read
                txtFrom.Text = RS("Email").ToString
            End While
            RS.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Each list box item is passed through CLng, so a non-numeric item throws before any query
    ''' runs, and only digits reach the IN list. For items 12 and 40 the text ends "in (12,40)".
    ''' With no items it ends "in ()", which SQL Server rejects, so the call throws. Rows are
    ''' appended to dgTo without clearing it, so repeated calls add the same profiles again.
    ''' </summary>
    Public Sub PopulateListView(ByVal ListViewToPopulate As frmMailer.ListToPopulate, ByVal ListBoxToGetProfileIDsFrom As System.Windows.Forms.ListBox)
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Dim sqlstr As String = "Select ProfileID, ASF, ReportName, Email, Fax, NoEmail, NoFax, PreferedContact From Profile Where ProfileID in ("
        Dim records As Integer = 0
        Dim strProfileID As String
        Dim rs As SqlClient.SqlDataReader


        Try
            For Each strProfileID In ListBoxToGetProfileIDsFrom.Items
                If records = 0 Then
                    sqlstr &= CLng(strProfileID).ToString()
                Else
                    sqlstr &= "," & CLng(strProfileID).ToString()
                End If
                records = records + 1
            Next
            sqlstr &= ")"

            SqlCommand1.CommandText = sqlstr
            SqlConnection1.Open()
            rs = SqlCommand1.ExecuteReader

            Dim strUnallowedProfileList As String = ""

            While rs.Read

                Dim drnewrow As Xceed.Grid.DataRow
                drnewrow = dgTo.DataRows.AddNew
                drnewrow.BeginEdit()
                drnewrow.Cells("ProfileName").Value = rs("ReportName").ToString
                drnewrow.Cells("Fax").Value = rs("Fax").ToString
                drnewrow.Cells("ProfileID").Value = CInt(rs("ProfileID"))
                drnewrow.Cells("Email").Value = rs("Email").ToString
                ' All three flags start False and the trimmed PreferedContact value, matched
                ' exactly, turns on at most one of them. An unrecognised value leaves all three
                ' off.
                drnewrow.Cells("SendEmail").Value = False
                drnewrow.Cells("SendFax").Value = False
                drnewrow.Cells("SendMail").Value = False

                If rs("PreferedContact").ToString.Trim = "E-Mail" Then
                    drnewrow.Cells("SendEmail").Value = True
                    drnewrow.Cells("SendFax").Value = False
                    drnewrow.Cells("SendMail").Value = False
                End If

                If rs("PreferedContact").ToString.Trim = "Fax" Then
                    drnewrow.Cells("SendEmail").Value = False
                    drnewrow.Cells("SendFax").Value = True
                    drnewrow.Cells("SendMail").Value = False
                End If

                If rs("PreferedContact").ToString.Trim = "Standard Mail" Then
                    drnewrow.Cells("SendEmail").Value = False
                    drnewrow.Cells("SendFax").Value = False
                    drnewrow.Cells("SendMail").Value = True
                End If

                ' Or evaluates both sides. NoEmail or a blank address clears SendEmail, but only
                ' NoEmail colors the row. When NoEmail and NoFax are both set, the NoFax colors
                ' assigned below win. For example, preference "Fax" with NoFax set ends with every
                ' flag False and a ControlDark row.
                If CBool(rs("NoEmail")) = True Or Trim(rs("Email").ToString) = "" Then
                    drnewrow.Cells("SendEmail").Value = False
                    If CBool(rs("NoEmail")) = True Then
                        drnewrow.BackColor = SystemColors.Info
                        drnewrow.ForeColor = SystemColors.InfoText
                    End If
                End If

                If CBool(rs("NoFax")) = True Or Trim(rs("Fax").ToString) = "" Then
                    drnewrow.Cells("SendFax").Value = False
                    If CBool(rs("NoFax")) = True Then
                        drnewrow.BackColor = SystemColors.ControlDark
                        drnewrow.ForeColor = SystemColors.ControlText
                    End If
                End If
                drnewrow.EndEdit()
                drnewrow = Nothing
            End While
            rs.Close()

            If Trim(strUnallowedProfileList) <> "" Then
                MessageBox.Show(strUnallowedProfileList, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection whether the read finished or threw.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same query and flag rules as the list-box overload, but the IDs are already integers, so no
    ''' conversion is needed. It also clears SendFax when the SyvaTixCore license is present, and
    ''' restores the cursor at the end.
    ''' </summary>
    Public Sub PopulateListView(ByVal ListViewToPopulate As frmMailer.ListToPopulate, ByVal ProfileIDs As System.Collections.Generic.List(Of Int32))

        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

        Dim sqlstr As String = "Select ProfileID, ASF, ReportName, Email, Fax, NoEmail, NoFax, PreferedContact From Profile Where ProfileID in ("
        Dim records As Integer = 0
        Dim strProfileID As Int32
        Dim rs As SqlClient.SqlDataReader

        Try

            For Each strProfileID In ProfileIDs
                If records = 0 Then
                    sqlstr &= strProfileID.ToString()
                Else
                    sqlstr &= "," & strProfileID.ToString()
                End If
                records = records + 1
            Next
            sqlstr &= ")"

            SqlCommand1.CommandText = sqlstr
            SqlConnection1.Open()
            rs = SqlCommand1.ExecuteReader

            Dim strUnallowedProfileList As String = ""

            While rs.Read

                Dim drnewrow As Xceed.Grid.DataRow
                drnewrow = dgTo.DataRows.AddNew
                drnewrow.BeginEdit()
                drnewrow.Cells("ProfileName").Value = rs("ReportName").ToString
                drnewrow.Cells("Fax").Value = rs("Fax").ToString
                drnewrow.Cells("ProfileID").Value = CInt(rs("ProfileID"))
                drnewrow.Cells("Email").Value = rs("Email").ToString
                drnewrow.Cells("SendEmail").Value = False
                drnewrow.Cells("SendFax").Value = False
                drnewrow.Cells("SendMail").Value = False

                If rs("PreferedContact").ToString.Trim = "E-Mail" Then
                    drnewrow.Cells("SendEmail").Value = True
                    drnewrow.Cells("SendFax").Value = False
                    drnewrow.Cells("SendMail").Value = False
                End If

                If rs("PreferedContact").ToString.Trim = "Fax" Then
                    drnewrow.Cells("SendEmail").Value = False
                    drnewrow.Cells("SendFax").Value = True
                    drnewrow.Cells("SendMail").Value = False
                End If

                If rs("PreferedContact").ToString.Trim = "Standard Mail" Then
                    drnewrow.Cells("SendEmail").Value = False
                    drnewrow.Cells("SendFax").Value = False
                    drnewrow.Cells("SendMail").Value = True
                End If

                ' This runs before the NoFax check, so the row's colors still follow NoFax. The
                ' license manager is fetched once per row.
                If WC_WindowsFormApplication.GetProductLicenseManager().HasSyvaTixCore() = True Then
                    drnewrow.Cells("SendFax").Value = False
                End If

                If CBool(rs("NoEmail")) = True Or Trim(rs("Email").ToString) = "" Then
                    drnewrow.Cells("SendEmail").Value = False
                    If CBool(rs("NoEmail")) = True Then
                        drnewrow.BackColor = SystemColors.Info
                        drnewrow.ForeColor = SystemColors.InfoText
                    End If
                End If

                If CBool(rs("NoFax")) = True Or Trim(rs("Fax").ToString) = "" Then
                    drnewrow.Cells("SendFax").Value = False
                    If CBool(rs("NoFax")) = True Then
                        drnewrow.BackColor = SystemColors.ControlDark
                        drnewrow.ForeColor = SystemColors.ControlText
                    End If
                End If
                drnewrow.EndEdit()
                drnewrow = Nothing

            End While
            rs.Close()

            If Trim(strUnallowedProfileList) <> "" Then
                MessageBox.Show(strUnallowedProfileList, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

        ' Reached only when no exception escapes, so a failure leaves the wait cursor set by the
        ' caller.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The late-bound lookup returns the chosen IDs, which go straight to the List overload and are
    ''' appended to the grid.
    ''' </summary>
    Private Sub cmdGetToProfileIDs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetToProfileIds.Click
        Dim gobj_WPFCommandObject As Object = WC_WindowsFormApplication.GetWPFCommandObject()

        Dim mlst_ProfileIDs As List(Of Int32) = gobj_WPFCommandObject.Profile_LookUpProfileIDs()
        PopulateListView(ListToPopulate.TOList, mlst_ProfileIDs)
    End Sub

    Private Sub lstTOProfileIDs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTOProfileIDs.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        ' Every selection change re-queries every item in lstTOProfileIDs, not just the newly
        ' selected one, so earlier profiles are added to the grid again.
        PopulateListView(ListToPopulate.TOList, lstTOProfileIDs)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub llblHTMLEditor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblHTMLEditor.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim gobj_WPFCommandObject As Object = WC_WindowsFormApplication.GetWPFCommandObject()
            ' The editor's result replaces the whole message text, including any changes made
            ' outside the editor.
            txtMessage.Text = gobj_WPFCommandObject.HTMLEditor_EditHTMLFUllDocument(txtMessage.Text.Trim)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Throw ex
        Finally

        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub InternalHTMLEditorMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            'Ipreocess for subject line or message 
            If CType(sender.parent, ContextMenu).SourceControl Is txtSubject Then
                txtSubject.Text = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML(txtSubject.Text.Trim)
            Else
                txtMessage.Text = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTMLFUllDocument(txtMessage.Text.Trim)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Throw ex
        Finally
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    'Add files as attachements
    Private Sub cmdAddAttachement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAttachement.Click
        ' The dialog result is not checked here; chosen files are handled in the FileOk event,
        ' which fires only on OK.
        OpenFileDialog1.ShowDialog()
    End Sub

    'After clicking Ok on OpenFileDialog
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        'Add each file to the listview
        For Each FileName As String In OpenFileDialog1.FileNames
            ' Files are added one at a time, so each size check also counts the files added
            ' earlier in the same selection.
            AddFilesToAttachemntList(FileName)
        Next
    End Sub

    ''' <summary>
    ''' Sizes use 1000 bytes per KB, and the "/" operator gives a Double. For example, 1,500 bytes
    ''' displays as "1.5 KB".
    ''' </summary>
    Public Sub AddFilesToAttachemntList(ByVal sFileName As String)
        Dim li1 As New ListViewItem()
        Dim lsvSub1 As New ListViewItem.ListViewSubItem()
        Dim lsvSub2 As New ListViewItem.ListViewSubItem()
        Dim lsvSub3 As New ListViewItem.ListViewSubItem()

        'Add subitem to list item
        li1.SubItems.Add(lsvSub1)
        li1.SubItems.Add(lsvSub2)
        li1.SubItems.Add(lsvSub3)

        'set listview subitem to file name
        Dim AttachmentFile As FileInfo = New FileInfo(sFileName)

        ' A new ListViewItem already has one subitem, its own text, so after the three additions
        ' indices 0 to 2 hold name, full path and size, and the extra fourth subitem stays blank.
        li1.SubItems(0).Text = AttachmentFile.Name
        li1.SubItems(1).Text = AttachmentFile.FullName
        ' The "<number> KB" format is parsed back by GetSizeOfCurrentFileAttachements; changing
        ' the suffix would break the running total.
        li1.SubItems(2).Text = (AttachmentFile.Length / CLng(1000)).ToString & " KB"

        If Not chkSendLocally.Checked Then
            ' The cap applies only when not sending locally. For example, 3,000 KB already
            ' attached plus a 1,200,000-byte file gives 4,200, which exceeds 4,000, so the file is
            ' rejected and never added.
            If (GetSizeOfCurrentFileAttachements() + AttachmentFile.Length / CLng(1000)) > CLng(4000) Then
                MessageBox.Show("Your total file size is too large.  It is " & (GetSizeOfCurrentFileAttachements() + AttachmentFile.Length / CLng(1000)).ToString & " KB in size which exceeds the 4000 KB limit.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        lstvAttachements.Items.Add(li1)
        li1 = Nothing
        lsvSub1 = Nothing
        lsvSub2 = Nothing
        lsvSub3 = Nothing
    End Sub

    'Remove selected attachment
    Private Sub cmdRemoveAttachement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveAttachement.Click
        'Get selected row
        Dim li1 As ListViewItem
        ' The loop keeps the last selected index, so only one item is removed even when several
        ' are selected.
        Dim introw As Integer = -1
        Dim intcurrentRowCount As Integer = -1

        For Each li1 In lstvAttachements.Items
            intcurrentRowCount = intcurrentRowCount + 1
            If li1.Selected = True Then
                introw = intcurrentRowCount
            End If
        Next

        'If no row selected
        If introw = -1 Then
            MessageBox.Show("Please select an attachment to remove", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Remove Row
        lstvAttachements.Items.Item(introw).Remove()
    End Sub

    'Determines the current size of the attachments
    Private Function GetSizeOfCurrentFileAttachements() As Long
        Try
            Dim doRowEnumer As ListViewItem

            ' Sums the number before " KB" in each item's size text. CLng rounds fractions to the
            ' nearest even whole number, so "1.5 KB" counts as 2 and "2.5 KB" also counts as 2. If
            ' parsing fails, the error is recorded and shown, and the function ends without a
            ' Return, so it yields 0.
            Dim strRows As Long = 0
            Dim intIndex As Integer
            For Each doRowEnumer In lstvAttachements.Items
                intIndex = InStr(doRowEnumer.SubItems(2).Text, " KB")
                strRows = strRows + CLng(Mid(doRowEnumer.SubItems(2).Text, 1, intIndex - 1))
            Next

            Return strRows
        Catch ex As Exception
            Dim objBelbenixError As New IG_Error
            objBelbenixError.ErrorDate = System.DateTime.Now.ToString
            objBelbenixError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objBelbenixError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objBelbenixError.StackTrace = ex.StackTrace
            objBelbenixError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objBelbenixError.InnerException = ex.InnerException.ToString
            End If
            objBelbenixError.FormName = Me.Name
            objBelbenixError.RecordError()

            MessageBox.Show(ex.Message & CType(Chr(13) & Chr(10), String) & ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

        End Try
    End Function

    Private Function SendRoutine() As String
        ' chkSendLocally alone chooses the path, even when that checkbox has been hidden for lack
        ' of a license.
        If chkSendLocally.Checked = True Then
            SendLocally()
        Else
            SendOffline()
        End If

    End Function

End Class
