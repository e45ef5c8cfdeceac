Imports System.Web

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm


#Region "WebMenu Tab"

    ''' <summary>
    ''' Does nothing unless the third tab of TabControl2 is selected. Each call adds rows to
    ''' dsWebMenu without clearing earlier ones.
    ''' </summary>
    Private Sub CheckWebMenuItemsForAssociatedContentRecords(MenuItemDataRow As System.Data.DataRow)
        ' check for association with webmenuurls table
        If (TabControl2.SelectedIndex = 2) Then
            '   447 - adding ability to load associated Content Help 
            Try
                Dim strRelativeWebURL As String = MenuItemDataRow("NavigateURL").ToString.Trim
                Dim intCurrentContentID As Integer = 0

                Dim strWebPageFTPFolder As String = ConvertWebURLToRelativeFTPFolder(strRelativeWebURL)
                Dim strFilename As String = System.IO.Path.GetFileName(strRelativeWebURL)
                Dim boolFoundContentDataRecord As Boolean = False


                If strRelativeWebURL <> "" Then
                    Try
                        If Not strRelativeWebURL.ToUpper.Trim.StartsWith("HTTP://") And Not strRelativeWebURL.ToUpper.Trim.StartsWith("HTTPS://") Then
                            strRelativeWebURL = "http://" & strRelativeWebURL
                        End If
                        ' Only URLs containing WebRoot, compared case-insensitively, are searched
                        ' for a ContentID.
                        If strRelativeWebURL.ToUpper.Trim.Contains(BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot.ToUpper.Trim) Then
                            ' check for querystring
                            If strFilename.Contains("?") Then
                                Dim s As String
                                Dim queries As System.Collections.Specialized.NameValueCollection

                                Try
                                    ' Mid counts from 1 while IndexOf counts from 0, so the slice
                                    ' keeps the question mark: "page.aspx?ContentID=5" gives
                                    ' "?ContentID=5".
                                    s = Mid(strFilename, strFilename.IndexOf("?") + 1)
                                    queries = HttpUtility.ParseQueryString(s)
                                    For Each sk As String In queries
                                        If Not sk Is Nothing Then
                                            If sk.ToUpper.Trim = "CONTENTID" Then
                                                Try
                                                    ' CInt rounds a decimal string rather than rejecting
                                                    ' it. A value it cannot convert is skipped.
                                                    intCurrentContentID = CInt(queries(sk))
                                                    AddContentRecordsOnWebMenuURLDataSetRecord(CInt(MenuItemDataRow("MenuID")), intCurrentContentID)
                                                    boolFoundContentDataRecord = True
                                                Catch ex As Exception
                                                    ' not an integer, do nothing
                                                End Try
                                            End If

                                        End If

                                    Next
                                Catch ex As Exception
                                    Throw ex
                                End Try
                            End If

                        End If

                        ' strip out any querystring if it exists
                        If strFilename.IndexOf("?") >= 0 Then
                            strFilename = strFilename.Substring(0, strFilename.IndexOf("?"))
                        End If

                        ' A failure loading the file is swallowed, so the content lookup below
                        ' still completes for this menu item.
                        If Not strFilename = "" And Not strWebPageFTPFolder = "" Then
                            Try
                                Call LoadWebFile(strWebPageFTPFolder, strFilename, "")
                            Catch ex As Exception

                            End Try
                        End If
                    Catch ex As Exception
                        Throw ex
                    End Try
                End If
                ' Every menu item therefore gets at least one Content Help row. An empty URL, a
                ' URL outside WebRoot or a ContentID that CInt cannot convert all end in a row
                ' looked up with ContentID 0.
                If Not boolFoundContentDataRecord Then
                    AddContentRecordsOnWebMenuURLDataSetRecord(CInt(MenuItemDataRow("MenuID")), 0)
                End If
            Catch ex As Exception
                ' Only the base exception's text survives. Callers receive a plain Exception
                ' whatever the original type was.
                Throw New Exception(ex.GetBaseException.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds exactly one row to dsWebMenu.Tables(0) per call. Errors are logged and shown here
    ''' rather than thrown, and then no row is added.
    ''' </summary>
    Private Sub AddContentRecordsOnWebMenuURLDataSetRecord(ByVal iMenuID As Integer, ByVal iContentID As Integer)
        '447 - adding ability to load associated Content Help 
        ' added on menu item click
        Try
            Dim objData As New IG_Data("")
            Dim ele As System.Data.DataRow = Me.dsWebMenu.Tables(0).NewRow
            ele("MenuID") = iMenuID
            ele("ContentID") = iContentID

            Dim boolFoundContentData As Boolean = False
            ' iContentID is an Integer, so only a number can reach this SQL text. TOP 1 means the
            ' loop below runs at most once.
            Call objData.OpenDataReader("Select TOP 1 ISNULL(WebContentType.ContentType, '') as ContentType, WebContent.ContentFormat, WebContent.ContentTitle, WebContent.ChangedBy, WebContent.DateChanged, WebContent.Approved, ISNULL(Users.Username, '') as ApprovedBy, WebContent.HTML From WebContent Left Outer Join WebContentType On WebContent.ContentTypeID = WebContentType.ContentTypeID Left Outer Join Users On WebContent.ApprovedBy = Users.UserNum WHERE WebContent.ContentID = " & iContentID.ToString)
            Dim strSourceType As String
            Do While objData.DataReader.Read
                boolFoundContentData = True
                strSourceType = objData.DataReader("ContentFormat").ToString.Trim
                Dim strStatus As String = ""
                ele("ContentType") = objData.DataReader("ContentType").ToString.Trim
                ele("ContentFormat") = strSourceType
                ele("ChangedBy") = objData.DataReader("ChangedBy").ToString.Trim
                ' DateChanged must be non-null. CDate of a database NULL throws, which sends this
                ' call to the error handler and adds no row.
                ele("DateChanged") = CDate(objData.DataReader("DateChanged"))
                ele("ContentTitle") = objData.DataReader("ContentTitle").ToString.Trim
                ele("Approved") = objData.DataReader("Approved").ToString.Trim
                ele("ApprovedBy") = objData.DataReader("ApprovedBy").ToString.Trim

                ' Status:  confirm active and has HTML content
                Select Case strSourceType.ToUpper.Trim
                    ' Status is set only for HTML and RSS formats. Other formats leave the column
                    ' at its default.
                    Case "HTML", "RSS"
                        ' check for HTML
                        If objData.DataReader("HTML").ToString.Trim <> "" Then
                            ele("Status") = "Content Live"
                        Else
                            ' only need to check for active when the text is present. Otherwise, force a status message.
                            ele("Status") = "Content Blank"
                        End If
                    Case Else
                End Select

            Loop
            objData.CloseDataReader()

            If Not boolFoundContentData Then
                ele("ContentID") = 0
                ele("ContentType") = ""
                ele("ContentFormat") = ""
                ele("ChangedBy") = ""
                ' 1/1/1900 marks "no record". Day and month are equal, so it parses the same under
                ' either date order.
                ele("DateChanged") = CDate("1/1/1900")
                ele("ContentTitle") = ""
                ele("Approved") = False
                ele("ApprovedBy") = ""
                ele("Status") = "Content Needed"
            End If

            ' Menu text and URL come from mdt_WebMenu. If the MenuID is missing there they stay
            ' unset, and with duplicate rows the last match wins.
            For Each dr As System.Data.DataRow In Me.mdt_WebMenu.Rows
                If dr("MenuID").ToString = iMenuID.ToString Then
                    ele("MenuText") = dr("MenuText").ToString
                    ele("NavigateURL") = dr("NavigateURL").ToString
                End If
            Next

            objData.Dispose()
            Me.dsWebMenu.Tables(0).Rows.Add(ele)
        Catch ex As Exception
            ' log error 
            Dim objErr As New IG_Error
            objErr.ErrorDate = DateTime.Now.ToString
            objErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objErr.StackTrace = ex.StackTrace
            objErr.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objErr.InnerException = ex.InnerException.ToString
            objErr.FormName = Me.Name
            objErr.RecordError()
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the tree recursively, depth first. Only the outermost call clears and re-adds the
    ''' parent's own content-type items; inner calls pass False. Each child also passes through
    ''' CheckWebMenuItemsForAssociatedContentRecords. The menu hierarchy must have no cycles, or
    ''' this never returns.
    ''' </summary>
    Private Sub GetSubMenuItems(ParentTreeNode As System.Windows.Forms.TreeNode, ParentMenuID As Integer, Optional ClearSubItems As Boolean = False)
        ' call this function from the tree node checked event handler
        ' only called to add new tree nodes
        Try
            If ClearSubItems Then
                ParentTreeNode.Nodes.Clear()
            End If

            Dim objWebMenu As New IG_WebMenu
            For Each dr As System.Data.DataRow In objWebMenu.GetWebMenuChildMenuItemsDataTable(ParentMenuID, True).Rows
                CheckWebMenuItemsForAssociatedContentRecords(dr)

                Dim newNode As New System.Windows.Forms.TreeNode(dr("MenuText").ToString)
                newNode.Tag = dr("MenuID")
                ' 420 - make sure newNode.Name = newNode.Text so it works with search logic
                newNode.Name = dr("MenuText").ToString
                Dim objWebMenu2 As New IG_WebMenu
                ' Grey is inherited: each child tests its parent's colour, so a hidden item greys
                ' its whole subtree. Or evaluates both sides, so IsMenuItemHidden is called for
                ' every item.
                If objWebMenu2.IsMenuItemHidden(CInt(newNode.Tag)) Or ParentTreeNode.ForeColor = Color.Gray Then
                    newNode.ForeColor = Color.Gray
                End If
                ParentTreeNode.Nodes.Add(newNode)
                ' Submenus are added before the content-type items below, so under a node they
                ' always come first.
                Call GetSubMenuItems(newNode, CInt(dr("MenuID")), False)

                ' begin 433 - exclude items with links - check for AutoCreateSubMenusFromContentTypeID
                If CInt(dr("AutoCreateSubMenusFromContentTypeID")) > 0 Then
                    ' get content type name
                    Dim objData As New IG_Data("")
                    Dim strContentTypeName As String = objData.ExecuteScalarCommand("Select ContentType from WebContentType Where ContentTypeID = " & dr("AutoCreateSubMenusFromContentTypeID").ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    Call GetMenuItemsFromContentTypeID(newNode, CInt(dr("AutoCreateSubMenusFromContentTypeID")))
                    objData.Dispose()
                End If
                ' end 433 - exclude items with links - check for AutoCreateSubMenusFromContentTypeID

            Next

            ' begin 431 - add content type sub items -if existing parent only
            If ClearSubItems Then
                Dim intContentTypeID As Integer = 0
                ' get ContentTypeID
                For Each dr As System.Data.DataRow In mdt_WebMenu.Rows
                    If dr("MenuID").ToString = ParentMenuID.ToString Then
                        intContentTypeID = CInt(dr("AutoCreateSubMenusFromContentTypeID"))
                    End If
                Next


                ' There is no > 0 test here. A parent with no content type, or one missing from
                ' mdt_WebMenu, still runs the query with ContentTypeID 0.
                Call GetMenuItemsFromContentTypeID(ParentTreeNode, intContentTypeID)
            End If
            ' end 431 - add content type sub items -if existing parent only

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetMenuItemsFromContentTypeID(ParentNode As System.Windows.Forms.TreeNode, ContentTypeID As Integer)
        ' 433 - exclude items with links - add children from Content Type
        Try
            Dim objData As New IG_Data("")
            ' Lists only unexpired content: Expires = 0, or Expires = 1 with DateExpires still
            ' ahead. When Settings requires approval only Approved = 1 rows appear, and a missing
            ' Settings row counts as not required. Newest ContentDate comes first.
            Call objData.OpenDataReader("Select ContentID, ContentTitle, ContentDescr, ContentDate, RestrictForMembersOnly, RestrictForAffiliations, RestrictedMessage, ShowRestrictedAsTeaser, ISNULL((Select top 1 ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, ISNULL((Select top 1 Descr From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentTypeDescr From WebContent Where ContentTypeID = " & ContentTypeID.ToString & " AND  ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentDate Desc")
            Do While objData.DataReader.Read
                Dim newNode As New System.Windows.Forms.TreeNode
                newNode.Text = objData.DataReader("ContentTitle").ToString
                ' Content nodes carry the negated ContentID as a Double, so ContentID 42 is tagged
                ' -42 and stays apart from the positive MenuID tags on menu nodes.
                newNode.Tag = CDbl(objData.DataReader("ContentID")) * -1
                ' Image 3 marks content nodes in the tree.
                newNode.ImageIndex = 3
                newNode.SelectedImageIndex = 3
                ParentNode.Nodes.Add(newNode)
            Loop
            objData.CloseDataReader()
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub ClearCurrentTemplateFile()
        ' Clear current file labels and Local Temp File
        Try
            lblCurrentFile.Text = "[NONE]"
            lblCurrentDirectory.Text = "[NONE]"
            mstr_LocalTempFileName = ""
            ' With the flag cleared, edits to the previous temp file are no longer treated as
            ' unsaved.
            mbol_LocalFileHasChanges = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub SetParentMenuLabelDataFromTreeViewNode(node As System.Windows.Forms.TreeNode)
        lblParentMenuData.Tag = CInt(node.Tag)
        Dim objData As New IG_Data("")
        lblParentMenuData.Text = objData.ExecuteScalarCommand("Select MenuText From WebMenu Where MenuID = " & node.Tag.ToString & " Order By SortIndex DESC", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        objData.Dispose()
    End Sub
    Private Sub LoadWebMenuItem()
        ' fill form with edit information
        Try
            For Each dr As System.Data.DataRow In mdt_WebMenu.Rows
                If dr("MenuID").ToString = mint_WebMenuID.ToString Then
                    txtMenu.Text = dr("MenuText").ToString
                    lblParentMenuData.Tag = CInt(dr("ParentMenuID"))
                    Dim objData As New IG_Data("")
                    lblParentMenuData.Text = objData.ExecuteScalarCommand("Select MenuText From WebMenu Where MenuID = " & dr("ParentMenuID").ToString & " Order By SortIndex DESC", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    objData.Dispose()
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetWebContent()
        Try
            ' Checked first because an empty list would produce "IN ()", which is not valid SQL.
            ' The message is shown to the user.
            If mary_ContentIDs.Count = 0 Then
                Throw New Exception("Please add at least one WebContent record.")
            End If

            Dim objData2 As New IG_Data("")
            ' Cleared first so the grid holds only the listed records, with nothing left from an
            ' earlier fill.
            Me.DsWebContent1.Tables("WebContent").Clear()
            Me.daWebContent.SelectCommand.CommandTimeout = 120
            Me.daWebContent.SelectCommand.CommandText = "Select WebContent.ContentID, WebContent.ContentTitle, WebContent.ContentDescr, WebContent.ContentFormat, WebContent.FileType, WebContent.ContentTypeID, WebContent.HTML, WebContent.ReferralType, WebContent.ProfileID, WebContent.Expires, WebContent.DateExpires, WebContent.Approved, WebContent.ApprovedBy, WebContent.ApprovedDate, WebContent.RestrictForMembersOnly, WebContent.RestrictForAffiliations, WebContent.MenuText, WebContent.MetaKeywords, WebContent.MetaDescription, WebContent.PageTitle, WebContent.ContentDate, WebContent.ChangedBy, WebContent.DateCreated, WebContent.DateChanged, WebContent.RestrictedMessage, WebContent.ShowRestrictedAsTeaser, WebContent.ReportDirectExport, WebContent.ReportDirectExportType, WebContent.NotifyEmail, WebContent.Internal, WebContent.StartDate, WebContent.SQl, WebContent.SQLDirectExportType, WebContent.RoleID From WebContent Where ContentID in (" & objData2.ConvertArraylistToCommaSeperatedString(mary_ContentIDs) & ")"
            Me.daWebContent.Fill(Me.DsWebContent1, "WebContent")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetNavigateURLAndTarget()
        Try
            Dim strRate As String = ""
            Dim strTarget As String = ""
            For Each ele As Data.DataRow In mdt_WebMenu.Rows
                If CInt(ele("MenuID")) = mint_WebMenuID Then
                    ' strRate must be read before mstr_Domain is overwritten below. If no row
                    ' matches, strRate stays empty and the URL box shows mstr_Domain unchanged.
                    strRate = mstr_Domain.ToString
                    strTarget = ele("NavigateURLTarget").ToString
                    mstr_Domain = ele("Domain").ToString
                End If
            Next
            txtURL.Text = mstr_Domain & strRate.ToLower

            ' The comparison ignores case. Any other target, including an empty one, selects the
            ' existing-window option.
            If strTarget.ToUpper.Equals("_BLANK") Then
                Me.rdoNewWindow.Checked = True
            Else
                Me.rdoExistingWindow.Checked = True
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub ParseHTMLForLinkBarProperties()
        ' calls the WC_HTMLParser consists of the following connstants classes:
        ' HTMLparser - documents that load of the local teamplate file and can parse them
        Dim objHTMLParser As New WC_HTMLParser.HTMLparser
        Dim objTags As WC_HTMLParser.HTMLchunk 'this is the individual tag that is returned for processing by the calling function

        Try

            ' add "uc" tag to the oHE to avoid infinite loop when parsing
            ' if this tag is not listed and a "uc" tag is found in the html- the parser will loop forever
            objHTMLParser.oHE.AddTag("uc", "")

            ' Calls and loads the document for parsing
            objHTMLParser.LoadFromFile(mstr_LocalTempFileName)

            'objTags holds the html tags as they are parsed
            'this first call puts the first tag in the file in objTags
            objTags = objHTMLParser.ParseNextTag
            ' Everything before the first tag whose name contains "asp" is skipped, so webmenu
            ' tags above it are never examined.
            While Not objTags.sTag.Contains("asp")
                objTags = objHTMLParser.ParseNextTag
            End While

            While Not objTags.sTag.Equals("")


                ' webmenu - wc:webmenu

                If objTags.sTag.Contains("uc") And objTags.sTag.Contains("webmenu") Then

                    ' Only the first webmenu tag decides the level. A tag whose base menu differs
                    ' from the selected node always ends the scan. A matching tag ends it at the
                    ' first level-mode flag, checked in the order shown.
                    If CInt(objTags.oParams("levelmodebasemenuid")) = CInt(tvWebMenu.SelectedNode.Tag) Then
                        If objTags.oParams.Contains("levelmodeshowparentmenu") Then
                            rdoParentLevel.Checked = True
                            Exit While
                        ElseIf objTags.oParams.Contains("levelmodeshowbasemenu") Then
                            rdoSameLevel.Checked = True
                            Exit While
                        ElseIf objTags.oParams.Contains("levelmodeshowchildmenuitems") Then
                            rdoChildLevel.Checked = True
                            Exit While
                        ElseIf objTags.oParams.Contains("levelmodeshowchildmenuchildmenuitems") Then
                            rdoChildPagesUnderChild.Checked = True
                            Exit While
                        End If
                    Else
                        ' check if is under current tv menu
                        Dim nodeCurrent As System.Windows.Forms.TreeNode = tvWebMenu.SelectedNode
                        ' The climb starts at the selected node itself, but the top-level ancestor
                        ' (Level 0) is never compared. Exit While inside only leaves this ancestor
                        ' loop; the Exit While after it then ends the tag scan whether or not a
                        ' match was found.
                        While nodeCurrent.Level <> 0
                            If CInt(nodeCurrent.Tag) = CInt(objTags.oParams("levelmodebasemenuid")) And objTags.oParams.Contains("levelmodeshowbasemenu") Then
                                rdoGlobalLevel.Checked = True
                                Exit While
                            End If
                            nodeCurrent = nodeCurrent.Parent
                        End While
                        ' if we get here it's not found
                        Exit While
                    End If

                End If
                objTags = objHTMLParser.ParseNextTag
            End While

        Catch ex As Exception
            ' Only a NullReferenceException carrying this exact message text returns quietly,
            ' leaving the radio buttons as they were. Any other error propagates.
            If ex.Message = "Object reference not set to an instance of an object." Then
                'skips any erros with tags
                ' do nothing
                Exit Sub
            Else
                Throw ex
            End If

        Finally
            objHTMLParser = Nothing
            objTags = Nothing
        End Try
    End Sub
    Private Sub PDFFormSetUp()
        SplitContainer1.Panel2.Enabled = True
        Me.TabControl2.TabPages.Remove(TabPage2)
        Me.TabControl2.TabPages.Remove(TabPage3)
        Me.TabControl2.TabPages.Remove(TabPage13)
        Call ShowOneTabControl3Tab(TabPage5)
        Me.Panel4.Visible = False
    End Sub
    Private Sub NavigationFormSetUp()
        SplitContainer1.Panel2.Enabled = True
        Call ShowTwoTabControl2Tabs(Me.TabPage4, TabPage13)
    End Sub
    ''' <summary>
    ''' Appends every descendant ID to mary_WebMenuIDs in depth-first order, without adding
    ''' ParentMenuID itself. The list is never cleared here, so repeat calls accumulate.
    ''' </summary>
    Private Sub GetChildNodesForMenuItem(ParentMenuID As Integer)
        Dim aryChildMenuItems As New ArrayList
        Dim intCurrentMenuItemID As New Object
        Dim objIGWebMenu As New IG_WebMenu

        ' call function to fill array with child menu items
        aryChildMenuItems = objIGWebMenu.GetWebMenuChildMenuItems(ParentMenuID, True)

        'Loop through all the child menu items under the selected parent. If there are no children, the count will 
        ' be zero and nothing will happen
        If aryChildMenuItems.Count > 0 Then

            For Each obj As Object In aryChildMenuItems
                intCurrentMenuItemID = obj
                Me.mary_WebMenuIDs.Add(intCurrentMenuItemID)
                'Call function to get the children of each menu item
                Call GetChildNodesForMenuItem(CInt(intCurrentMenuItemID))
            Next

        Else
            'Nothing doing!
            Exit Sub

        End If

    End Sub
    ''' <summary>
    ''' Restores Panel4, which PDFFormSetUp hides.
    ''' </summary>
    Private Sub ReShowPanels()
        Me.Panel1.Visible = True
        Me.Panel2.Visible = True
        Me.Panel4.Visible = True
        Me.Panel5.Visible = True
    End Sub
    Private Sub GetWebContentType()
        Dim objWCContentType As New IG_WebContentType
        Dim objWCContentType2 As New IG_WebContentType

        ddWebContentType.DataSource = objWCContentType2.GetWebContentTypes(False)
        ddWebContentType.DisplayMember = "ContentType"
        ddWebContentType.ValueMember = "ContentTypeID"
    End Sub
    Private Sub GetCallToAction()
        Dim objWC As New IG_WebContent

        ddCallToAction.DataSource = objWC.GetWebContentIDAndTitle("CTA")
        ddCallToAction.DisplayMember = "ContentTitle"
        ddCallToAction.ValueMember = "ContentID"
    End Sub
    Private Sub SetDomainGlobalVariable()
        ' The last matching row wins. With no match, mstr_Domain keeps its previous value.
        For Each ele As Data.DataRow In mdt_WebMenu.Rows
            If CInt(ele("MenuID")) = CInt(lblParentMenuData.Tag) Then
                mstr_Domain = ele("Domain").ToString
            End If
        Next
    End Sub
    Private Sub Save()
        Try
            Dim objNode As System.Windows.Forms.TreeNode = Nothing

            ' begin v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
            If lblParentMenuData.Text <> "" Then
                ' An empty parent label means no parent menu. Each branch below then rebuilds the
                ' whole menu with GetWebMenu instead of one subtree.
                objNode = GetWebMenuNodeByMenuID(CInt(lblParentMenuData.Tag))
            End If
            ' end v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)

            Select Case mobj_WebMenuEditMode
                Case WebMenuItemEditModeEnum.NewHTMLPageWithContent
                    ' A new page refreshes the tree unconditionally. Links and documents refresh
                    ' only when their save returns True, though the data table is re-read either
                    ' way.
                    Call SaveNewHTMLPageWithContent()
                    If Not objNode Is Nothing Then
                        Call Me.GetSubMenuItems(objNode, CInt(objNode.Tag), True)
                    Else
                        Call Me.GetWebMenu(True)
                    End If
                Case WebMenuItemEditModeEnum.NewNavigationLink
                    Dim boolResult As Boolean = False
                    boolResult = SaveNavigationLink()
                    If boolResult Then 'the item was saved
                        ' begin v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                        If Not objNode Is Nothing Then
                            Call Me.GetSubMenuItems(objNode, CInt(objNode.Tag), True)
                        Else
                            Call Me.GetWebMenu(True)
                        End If
                        ' end v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                    End If
                Case WebMenuItemEditModeEnum.NewDocument
                    Dim boolResult As Boolean = False
                    boolResult = SaveDocument()
                    If boolResult Then 'the item was saved
                        ' begin v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                        If Not objNode Is Nothing Then
                            Call Me.GetSubMenuItems(objNode, CInt(objNode.Tag), True)
                        Else
                            Call Me.GetWebMenu(True)
                        End If
                        ' end v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                    End If
                Case WebMenuItemEditModeEnum.EditHTMLPage
                    Call UpdateHTMLPage()
                    ' begin v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                    If Not objNode Is Nothing Then
                        Call Me.GetSubMenuItems(objNode, CInt(objNode.Tag), True)
                    Else
                        Call Me.GetWebMenu(True)
                    End If
                    ' end v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                Case WebMenuItemEditModeEnum.EditAssociatedContentRecords
                    ' This is the only mode that does not refresh the tree. Content records are
                    ' written before the template file is changed for the CTA.
                    Call UpdateAssociatedContentRecords()
                    Call UpdateCTA()
                Case WebMenuItemEditModeEnum.EditNavigationLink
                    Dim boolResult As Boolean = False
                    boolResult = SaveNavigationLink()
                    If boolResult Then 'the item was saved
                        ' begin v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                        If Not objNode Is Nothing Then
                            Call Me.GetSubMenuItems(objNode, CInt(objNode.Tag), True)
                        Else
                            Call Me.GetWebMenu(True)
                        End If
                        ' end v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                    End If
                Case WebMenuItemEditModeEnum.EditDocument
                    Dim boolResult As Boolean = False
                    boolResult = SaveDocument()
                    If boolResult Then 'the item was saved
                        ' begin v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                        If Not objNode Is Nothing Then
                            Call Me.GetSubMenuItems(objNode, CInt(objNode.Tag), True)
                        Else
                            Call Me.GetWebMenu(True)
                        End If
                        ' end v 17.10.11.302 - changed edit mode for home page so no TopMenu for new content item create query - so home page did not appear on left nav menu (339)
                    End If
                Case Else
                    ' Unknown modes leave before FillWebMenuDataTable, so nothing is re-read.
                    Exit Sub
            End Select

            ' write to make sure changes are seen in the Content Help dataset
            Call FillWebMenuDataTable()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Private Sub UpdateCTA()
        Dim strFileContents As String
        Dim strSearchString As String
        Dim strReplaceString As String
        Dim strDoubleQuote As String = Chr(34)

        Try
            ' Nothing is written unless the drop-down moved away from the current CTA. For
            ' example, 12 to 15 rewrites ContentID="12" as ContentID="15".
            If mint_CTAID <> CInt(Me.ddCallToAction.SelectedValue) Then
                strFileContents = My.Computer.FileSystem.ReadAllText(mstr_LocalTempFileName)
                ' This is an exact literal match with no space between "cta" and runat, e.g.
                ' WebContent id="cta"runat="server" ContentID="12". If the template spells it any
                ' other way nothing is replaced, yet the file is still saved and sent.
                strSearchString = "WebContent id=" & strDoubleQuote & "cta" & strDoubleQuote & "runat=" & strDoubleQuote & "server" & strDoubleQuote & " ContentID=" & strDoubleQuote & mint_CTAID.ToString & strDoubleQuote
                strReplaceString = "WebContent id=" & strDoubleQuote & "cta" & strDoubleQuote & "runat=" & strDoubleQuote & "server" & strDoubleQuote & " ContentID=" & strDoubleQuote & Me.ddCallToAction.SelectedValue.ToString & strDoubleQuote
                strFileContents = strFileContents.Replace(strSearchString, strReplaceString)
                Call SaveLocalFileAndSendToServer(strFileContents)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Private Sub UpdateAssociatedContentRecords()
        Try
            Dim objWebContent As New IG_WebContent

            ' 570a - fix user updates Content Help record then clicks save web menu item - error

            bsWebContent.EndEdit()
            ' EndEdit above commits a cell still being edited; without it that change is not yet
            ' in the row. Only Modified rows are written; added or deleted rows are ignored. Row
            ' states are not reset here.
            If DsWebContent1.HasChanges Then
                For Each row As System.Data.DataRow In DsWebContent1.Tables("WebContent").Rows
                    If row.RowState = DataRowState.Modified Then
                        objWebContent.ContentID = CInt(row("ContentID"))
                        objWebContent.ContentTitle = row("ContentTitle").ToString
                        objWebContent.ContentDescr = row("ContentDescr").ToString
                        objWebContent.ContentFormat = row("ContentFormat").ToString
                        objWebContent.FileType = row("FileType").ToString
                        objWebContent.ContentTypeID = CInt(row("ContentTypeID"))
                        objWebContent.HTML = row("HTML").ToString
                        objWebContent.ReferralType = row("ReferralType").ToString
                        ' These columns must be non-null. CInt of a NULL throws partway through,
                        ' after earlier rows have already been written.
                        objWebContent.ProfileID = CInt(row("ProfileID"))
                        objWebContent.Expires = CInt(row("Expires"))
                        objWebContent.DateExpires = row("DateExpires").ToString
                        objWebContent.Approved = CInt(row("Approved"))
                        objWebContent.ApprovedBy = CInt(row("ApprovedBy"))
                        objWebContent.ApprovedDate = row("ApprovedDate").ToString
                        objWebContent.RestrictForMembersOnly = CInt(row("RestrictForMembersOnly"))
                        objWebContent.RestrictForAffiliations = CInt(row("RestrictForMembersOnly"))
                        objWebContent.MenuText = row("MenuText").ToString
                        objWebContent.MetaKeywords = row("MetaKeywords").ToString
                        objWebContent.MetaDescription = row("MetaDescription").ToString
                        objWebContent.PageTitle = row("PageTitle").ToString
                        objWebContent.ContentDate = row("ContentDate").ToString
                        ' ChangedBy and DateChanged are stamped with the current user and time,
                        ' not taken from the row.
                        objWebContent.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                        objWebContent.DateCreated = row("DateCreated").ToString
                        objWebContent.DateChanged = DateTime.Now.ToString
                        objWebContent.RestrictedMessage = row("RestrictedMessage").ToString
                        ' CInt of a Boolean in Visual Basic gives -1 for True and 0 for False, so
                        ' a checked teaser box is sent as -1, not 1.
                        objWebContent.ShowRestrictedAsTeaser = CInt(CBool(row("ShowRestrictedAsTeaser")))
                        objWebContent.NotifyEmail = row("NotifyEmail").ToString
                        objWebContent.StartDate = row("StartDate").ToString
                        objWebContent.SQL = row("SQL").ToString
                        objWebContent.SQLDirectExportType = row("SQLDirectExportType").ToString
                        objWebContent.Internal = CInt(row("Internal"))
                        objWebContent.RoleID = CInt(row("RoleID"))
                        objWebContent.UpdateWebContent()
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


End Class
