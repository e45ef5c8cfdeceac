' A form for browsing web content records. The user narrows the list with filter controls, and the
' matching rows are shown in a check-box tree grouped by content type. Refresh calls
' GetWebContent, which builds a SQL query, fills DsWebContentSelect1 and then calls
' PopulateTreeView. Every child node stores its ContentID in Tag, and every parent stores 0. The
' view, approve and find-and-replace actions all walk the checked child nodes and act on those
' IDs. mbol_UserDefinedSearch records whether a filtered search has run, so that after approval
' the list is reloaded the same way.
Imports System.Text
Imports BelreNo
Imports WelviNo

Public Class frmWebContentBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Set to True the first time GetWebContent runs a filtered search, and never reset in this
    ''' class. MenuItem5_Click reads it to decide which query to rerun after approving.
    ''' </summary>
    Private mbol_UserDefinedSearch As Boolean

    Private mbol_DialogMode As Boolean = False
    ''' <summary>
    ''' When True, ViewContentRecords passes this flag on when showing the selected records and then
    ''' sets DialogResult to OK. Setting DialogResult closes the form when it was opened with
    ''' ShowDialog.
    ''' </summary>
    Public Property DialogMode() As Boolean
        Get
            Return mbol_DialogMode
        End Get
        Set(ByVal value As Boolean)
            mbol_DialogMode = value
        End Set
    End Property

    ''' <summary>
    ''' An error during setup is recorded through IG_Error (user, database, stack trace, inner
    ''' exception, form name) and then shown to the user. The form still opens, possibly with empty
    ''' dropdowns. The same logging block is repeated in the event handlers below.
    ''' </summary>
    Private Sub frmWebContentBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call GetSetUp()  'Provides Help, Security and ToolTip functionality.

        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs in this order: attach the context menu, apply the form defaults, fill the three filter
    ''' dropdowns, then disable approval for roles that may not approve.
    ''' </summary>
    Private Sub GetSetUp()
        Try

            tvWebContent.ContextMenu = ContextMenu2

            Dim FormSetUp As New FormSetUp
            FormSetUp.ApplyDefaults(Me)

            'Populate ReferralType Dropdown
            Call GetReferralTypes()

            Call GetContentTypes()

            'Populate ContentFormat Dropdown
            Call GetContentFormat()

            'Set Buttons on whether user can approve or not
            Dim oWebContent As New IG_WebContent
            ' For a role without approve rights, both approve menu items are disabled, so
            ' MenuItem5_Click cannot be reached through them.
            If oWebContent.IsUserAuthorizedToApproveWebContent(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = False Then
                Me.mnuApprove.Enabled = False
                Me.MenuItem5.Enabled = False
            End If

        Catch ex As Exception
            ' Passes the exception up to frmWebContentBrowser_Load, which records it and shows the
            ' message.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' IntialLoad True runs a fixed query: the user's role, content that has not expired, and the
    ''' Internal check box. False builds the query from the filter controls and marks the search as
    ''' user-defined.
    ''' </summary>
    Private Sub GetWebContent(ByVal IntialLoad As Boolean)

        'Note: When Intiial loading this Form it grabs all Profiles that don't expire and Todays date has not past the DateToExpire field.
        Try

            ' Clearing first makes each call replace the earlier results instead of adding to
            ' them.
            DsWebContentSelect1.Clear()
            ' With constraint checking off, Fill can load the query's computed columns
            ' (ProfileName, ApprovedByName, ContentType) without the dataset's constraints being
            ' validated.
            DsWebContentSelect1.EnforceConstraints = False
            Dim Data As New IG_Data("")
            Dim sqlStr As String = ""
            Dim InternalCriteria As String = ""

            'Set Criteria for Internal
            If chkInternal.Checked = False Then
                ' Applies to both query paths. When Internal is unchecked, internal rows are left
                ' out; when it is checked, no filter is added, so internal and external rows both
                ' come back.
                InternalCriteria = " AND WebContent.Internal = 0 "
            End If

            If IntialLoad Then
                ' RoleID 0 rows are visible to every role; any other RoleID must equal the user's
                ' role. Expiry compares against tomorrow's date. If today is the 10th, DateExpires
                ' must be on or after the 11th, so content expiring today is hidden. The ISNULL
                ' subqueries return '' when no profile, approver or content type matches. A row
                ' with no content type is therefore grouped under a blank parent node.
                sqlStr = "SELECT ISNULL((SELECT  ReportName " & _
                      "FROM Profile " & _
                      "WHERE  (ProfileId = WebContent.ProfileID)), '') AS ProfileName, ISNULL((SELECT  UserName " & _
                      "FROM Users " & _
                      "WHERE  (UserNum = WebContent.ApprovedBy)), '') AS ApprovedByName, ISNULL((Select ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle " & _
                      "FROM WebContent " & _
                      "Where (RoleID = 0 or (RoleID = " & WC_ApplicationManager.ApplicationInstance.WC_UserRoleID.ToString & ")) AND (Expires = 0 or (Expires = 1 and DateExpires >= '" & Date.Today.AddDays(1).ToShortDateString & "')) " & _
                      InternalCriteria & _
                      " ORDER BY ContentType, ContentTitle"

            Else
                ' From here on, a reload after approval reruns the filtered query instead of the
                ' initial one.
                mbol_UserDefinedSearch = True
                Dim CriteriaReferralType As String = ""
                Dim CriteriaContentFormat As String = ""
                Dim CriteriaContentType As String = ""
                Dim CriteriaUnapproved As String = ""
                Dim CriteriaContentId As String = ""
                Dim CriteriaExpired As String = ""

                'Set Criteria
                'If ContentID field is populated then ignore the Criteria above
                If txtContentIds.Text.Trim <> String.Empty Then
                    ' Example: "5, 12 ,7" becomes " AND ContentID in (5,12,7)". Integer.Parse
                    ' throws on any entry that is not a whole number, including an empty entry
                    ' from a trailing comma. That exception reaches the calling handler, which
                    ' records it and shows it.
                    Dim strIds() As String = txtContentIds.Text.Trim.Split(",".ToCharArray)
                    For Each strId As String In strIds
                        If CriteriaContentId = String.Empty Then
                            CriteriaContentId = " AND ContentID in (" & Integer.Parse(strId.Trim).ToString
                        Else
                            CriteriaContentId &= "," & Integer.Parse(strId.Trim).ToString
                        End If
                    Next
                    ' Closes the IN list opened by the first ID.
                    CriteriaContentId &= ")"
                Else
                    ' An empty entry (the first dropdown item) adds no format filter. Doubling
                    ' single quotes keeps an apostrophe in the text from ending the SQL string
                    ' literal.
                    If ddContentFormat.Text.Trim <> "" Then
                        CriteriaContentFormat = " AND ContentFormat = '" & ddContentFormat.Text.Trim.Replace("'", "''") & "'"
                    End If

                    ' Same rule as the format filter. The blank first item added in
                    ' GetReferralTypes means any referral type.
                    If ddReferralType.Text.Trim <> "" Then
                        CriteriaReferralType = " AND ReferralType = '" & ddReferralType.Text.Trim.Replace("'", "''") & "'"
                    End If

                    If ddContentType.Text.Trim <> "" Then
                        ' The test is on the displayed text, but the filter uses SelectedValue,
                        ' which is the ContentTypeID bound in GetContentTypes.
                        CriteriaContentType = " AND ContentTypeID = " & ddContentType.SelectedValue.ToString
                    End If

                    If chkUnapproved.Checked Then
                        ' Limits the results to records that have not been approved yet.
                        CriteriaUnapproved = " AND Approved = 0"
                    End If

                    'Set Criteria for expired content
                    If chkIncludeExpiredContent.Checked = False Then
                        ' Same tomorrow-based expiry rule as the initial query. Checking "Include
                        ' expired content" drops this filter.
                        CriteriaExpired = " AND (Expires = 0 or (Expires = 1 and DateExpires >= '" & Date.Today.AddDays(1).ToShortDateString & "')) "
                    End If
                End If

                ' "1=1" lets every optional criterion begin with AND. When content IDs were
                ' entered, only the role and Internal filters are combined with the ID list. The
                ' format, referral, type, unapproved and expiry filters stay empty.
                sqlStr = "SELECT ISNULL((SELECT  ReportName " & _
                      "FROM Profile " & _
                      "WHERE  (ProfileId = WebContent.ProfileID)), '') AS ProfileName, ISNULL((SELECT  UserName " & _
                      "FROM Users " & _
                      "WHERE  (UserNum = WebContent.ApprovedBy)), '') AS ApprovedByName, ISNULL((Select ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle " & _
                      "FROM WebContent " & _
                      "Where 1=1 AND (RoleID = 0 or (RoleID = " & WC_ApplicationManager.ApplicationInstance.WC_UserRoleID.ToString & ")) " & InternalCriteria & CriteriaContentFormat & CriteriaReferralType & CriteriaContentType & CriteriaUnapproved & CriteriaContentId & CriteriaExpired & " ORDER BY ContentType, ContentTitle "
            End If

            ' Loads the rows into the first table of the dataset. The data object is released
            ' before the tree is rebuilt from that table.
            Data.GetDataAdapter(sqlStr, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebContentSelect1.Tables(0))
            Data.Dispose()

            PopulateTreeView()


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from the current dataset rows. The query orders rows by ContentType and
    ''' then ContentTitle, so groups and their children appear in that order. contentTypeArr holds
    ''' the upper-cased type names already added as parents.
    ''' </summary>
    Private Sub PopulateTreeView()
        Try
            tvWebContent.Nodes.Clear()
            Dim contentTypeArr As New ArrayList

            Dim Setting As New IG_Settings
            Setting.GetSettingsData()
            ' Read once per rebuild. It decides whether unapproved records get the "(approval
            ' required)" suffix.
            Dim WebContent_requireApproval As Boolean = CBool(Setting.GetSettingsValue("WebContent_requireApproval"))


            Dim strContentType As String
            Dim strContentTitle As String
            Dim strContentFormat As String
            Dim strFileType As String
            Dim intContentID As Integer
            Dim bolApproved As Boolean

            'Begin populate tree 
            tvWebContent.BeginUpdate()
            For Each dr As DataRow In DsWebContentSelect1.Tables(0).Rows
                strContentType = dr("ContentType").ToString.Trim
                strContentTitle = dr("ContentTitle").ToString.Trim
                strContentFormat = dr("ContentFormat").ToString.Trim
                strFileType = dr("FileType").ToString.Trim
                intContentID = CInt(dr("ContentID"))

                bolApproved = True
                'Check if web content record has been approved
                If CInt(dr("Approved")) = 0 Then bolApproved = False


                ' The comparison ignores case. "News" and "NEWS" share one parent, which is
                ' labelled with the spelling seen first.
                If contentTypeArr.IndexOf(strContentType.ToUpper) < 0 Then

                    Dim NewParentNode As System.Windows.Forms.TreeNode
                    NewParentNode = New System.Windows.Forms.TreeNode(strContentType)
                    ' Tag 0 marks a group node. tvWebFiles_AfterCheck relies on this to cascade a
                    ' check to the children.
                    NewParentNode.Tag = 0
                    ' Image 0 is the collapsed group image and 1 the expanded one, matching the
                    ' AfterExpand and AfterCollapse handlers.
                    NewParentNode.ImageIndex = 0
                    NewParentNode.SelectedImageIndex = 1

                    tvWebContent.Nodes.Add(NewParentNode)
                    contentTypeArr.Add(strContentType.ToUpper)
                End If

                ' Finds the group whose text matches this row's type, ignoring case, and adds the
                ' record under it.
                For Each ParentNode As TreeNode In tvWebContent.Nodes
                    If ParentNode.Text.Trim.ToUpper = strContentType.ToUpper Then
                        Dim NewChildNode As New TreeNode
                        If WebContent_requireApproval = True And bolApproved = False Then
                            ' Example: the title "About Us" with ContentID 42, Approved 0 and the
                            ' setting on gives "About Us (42) (approval required)".
                            NewChildNode.Text = strContentTitle & " (" & intContentID.ToString & ") (approval required)"
                        Else
                            NewChildNode.Text = strContentTitle & " (" & intContentID.ToString & ")"
                        End If

                        ' The ContentID kept here is what the view, approve and find-and-replace
                        ' actions read back with CInt(ChildNode.Tag).
                        NewChildNode.Tag = intContentID

                        'Set node images
                        SetImageIndexes(strContentFormat, strFileType, NewChildNode)

                        ParentNode.Nodes.Add(NewChildNode)

                    End If
                Next

            Next

            tvWebContent.EndUpdate()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Chooses a node image from the content format, ignoring case and padding. For documents it
    ''' then looks at the file extension. Example: format "document" with FileType ".Docx" gets
    ''' image 15. Any unknown format, including "Export", and any unknown extension gets image 8.
    ''' Errors are ignored so that one bad row does not stop the tree from being built.
    ''' </summary>
    Private Sub SetImageIndexes(ByVal ContentFormat As String, ByVal FileType As String, ByVal Node As TreeNode)
        Try

            Select Case ContentFormat.Trim.ToUpper
                Case "HTML"
                    Node.ImageIndex = 10
                    Node.SelectedImageIndex = 10

                Case "REPORT"
                    Node.ImageIndex = 16
                    Node.SelectedImageIndex = 16

                Case "DOCUMENT"
                    Select Case FileType.Trim.ToUpper

                        Case ".XLS", ".XLSX"
                            Node.ImageIndex = 13
                            Node.SelectedImageIndex = 13
                        Case ".DOC", ".DOCX"
                            Node.ImageIndex = 15
                            Node.SelectedImageIndex = 15
                        Case ".PDF"
                            Node.ImageIndex = 14
                            Node.SelectedImageIndex = 14
                        Case Else
                            Node.ImageIndex = 8
                            Node.SelectedImageIndex = 8
                    End Select

                Case "MEDIA"
                    Node.ImageIndex = 7
                    Node.SelectedImageIndex = 7
                Case "RSS"
                    Node.ImageIndex = 12
                    Node.SelectedImageIndex = 12
                Case "IMAGE"
                    Node.ImageIndex = 9
                    Node.SelectedImageIndex = 9
                Case Else
                    Node.ImageIndex = 8
                    Node.SelectedImageIndex = 8
            End Select
        Catch ex As Exception
            ' Do not throw error
        End Try

    End Sub
    ''' <summary>
    ''' Binds the content type table to the dropdown. ValueMember supplies the ContentTypeID used by
    ''' the ContentTypeID filter in GetWebContent.
    ''' </summary>
    Private Sub GetContentTypes()
        Try
            Dim Data As New IG_Data("")
            Dim dtContentType As New DataTable


            Dim ContentType As New IG_WebContentType
            dtContentType = ContentType.GetWebContentTypes(True)

            ddContentType.DataSource = dtContentType
            ddContentType.ValueMember = "ContentTypeID"
            ddContentType.DisplayMember = "ContentType"

            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' The blank first item lets the user pick "no filter". The other items are every ReferralType
    ''' in alphabetical order.
    ''' </summary>
    Private Sub GetReferralTypes()
        Try
            Dim Data As New IG_Data("")

            'Default drop down with all items
            Data.OpenDataReader("Select ReferralType From Referraltype Order By ReferralType ASC")
            ddReferralType.Items.Add("")
            While Data.DataReader.Read = True
                ddReferralType.Items.Add(Data.DataReader.GetString(0))
            End While
            Data.CloseDataReader()
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' These entries are compared as text with the ContentFormat column. The blank entry means any
    ''' format.
    ''' </summary>
    Private Sub GetContentFormat()
        Try
            ddContentFormat.Items.Add("")
            ddContentFormat.Items.Add("HTML")
            ddContentFormat.Items.Add("Report")
            ddContentFormat.Items.Add("Document")
            ddContentFormat.Items.Add("Media")
            ddContentFormat.Items.Add("RSS")
            ddContentFormat.Items.Add("Image")
            ddContentFormat.Items.Add("Export")

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Always runs the filtered query. The cursor is reset after the Try block, so it is restored
    ''' even when the search fails.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Call GetWebContent(False)



        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the checked records. Errors are recorded and shown, and the cursor is then restored.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call ViewContentRecords()
        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuApprove.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Performs the same action as cmdSelect_Click.
    ''' </summary>
    Private Sub MenuItem3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call ViewContentRecords()
        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only child nodes are counted and opened. A checked group counts because its check cascades
    ''' to its children.
    ''' </summary>
    Private Sub ViewContentRecords()
        Try
            'Get how many nodes are selected
            Dim intCheckedNodes As Integer = 0
            For Each ParentNode As TreeNode In tvWebContent.Nodes
                For Each ChildNode As TreeNode In ParentNode.Nodes
                    If ChildNode.Checked Then intCheckedNodes += 1
                Next
            Next
            If intCheckedNodes = 0 Then
                MessageBox.Show("Please select at least 1 Web Content record.", "message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            'Clear Web Content from Web Content Maintenance - Use this when opening web content records on Web Content Maintenance form.
            Dim oWebContent As New IG_WebContent

            ' Each checked ContentID is added one at a time, and the records are then shown in a
            ' single call.
            For Each ParentNode As TreeNode In tvWebContent.Nodes
                For Each ChildNode As TreeNode In ParentNode.Nodes
                    If ChildNode.Checked Then oWebContent.AddMultipleContentRecordsToWebContentMainForm_Add(CInt(ChildNode.Tag))
                Next
            Next
            'If content records have already been viewed it will just bring window back to screen.
            oWebContent.AddMultipleContentRecordsToWebContentMainFormShow(DialogMode)
            If DialogMode = True Then
                'When in dialog mode close the window. 
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Approves each checked record with its own call, stamping the current user number, today's
    ''' date, the changed-by user and the current time. The tree is then rebuilt, which clears all
    ''' check marks.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Try
            Dim oWebContent As New IG_WebContent
            For Each ParentNode As TreeNode In tvWebContent.Nodes
                For Each ChildNode As TreeNode In ParentNode.Nodes
                    If ChildNode.Checked Then
                        oWebContent.ContentID = CInt(ChildNode.Tag)
                        oWebContent.Approved = 1
                        oWebContent.ApprovedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                        oWebContent.ApprovedDate = Date.Today.ToString
                        oWebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        oWebContent.DateChanged = DateTime.Now.ToString
                        oWebContent.ApproveWebContentRecord()
                    End If
                Next
            Next

            MessageBox.Show("Selected Web Content Records Approved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Repeats the kind of query last used. Before any filtered search this is the initial
            ' query; after one, the filter is rerun with the controls' current values.
            If mbol_UserDefinedSearch = False Then
                Call GetWebContent(True)
            Else
                Call GetWebContent(False)
            End If


        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only top-level group nodes change image. They switch to image 1 when expanded by an expand
    ''' action.
    ''' </summary>
    Private Sub tvWebContent_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterExpand
        Try
            ' Change image on parent node when expanded
            If e.Node.Parent Is Nothing Then
                If e.Action = TreeViewAction.Expand Then
                    e.Node.ImageIndex = 1
                    e.Node.SelectedImageIndex = 1
                End If
            End If
        Catch ex As Exception
            'Nothing to do
        End Try

    End Sub

    ''' <summary>
    ''' Checking a group (Tag 0) sets every child's Checked to match. Each child change raises this
    ''' event again, but a child's Tag is its ContentID, so the cascade stops there. The node that
    ''' was checked or unchecked also becomes the selected node.
    ''' </summary>
    Private Sub tvWebFiles_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterCheck
        Me.Cursor = Cursors.WaitCursor
        Try
            'Check if Parent Node, if so assign its child nodes the check value of the parent
            If CInt(e.Node.Tag) = 0 Then
                For Each ChildNode As TreeNode In e.Node.Nodes
                    ChildNode.Checked = e.Node.Checked
                Next
            End If

            ' If the node is checked, then also select the node.
            e.Node.TreeView.SelectedNode = e.Node

        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The group image goes back to 0 on collapse. Errors are recorded but, unlike the other
    ''' handlers, not shown to the user.
    ''' </summary>
    Private Sub tvWebContent_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterCollapse
        Try

            ' Change image on parent node when collapsed
            If e.Node.Parent Is Nothing Then
                If e.Action = TreeViewAction.Collapse Then
                    e.Node.ImageIndex = 0
                    e.Node.SelectedImageIndex = 0
                End If
            End If
        Catch ex As Exception
            Dim Err As New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
        End Try
    End Sub

    ''' <summary>
    ''' Passes each checked record's ContentID to the find-and-replace form and opens it modally.
    ''' With nothing checked, the form is disposed unopened and the user is asked to pick records.
    ''' The tree is not reloaded afterwards.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim oFindAndReplace As New frmWebContentHTMLFindAndReplace

        'Populate content ID's
        Dim intnumRecords As Integer = 0
        For Each ParentNode As TreeNode In tvWebContent.Nodes
            For Each ChildNode As TreeNode In ParentNode.Nodes
                If ChildNode.Checked Then
                    oFindAndReplace.AddContentID(CInt(ChildNode.Tag))
                    intnumRecords += 1
                End If
            Next
        Next

        If intnumRecords = 0 Then
            oFindAndReplace.Dispose()
            MessageBox.Show("Please select 1 or more html content records to perform the find and replace in.")
            Exit Sub
        End If

        'Open form
        oFindAndReplace.ShowDialog()


    End Sub

End Class
