' Supports a web-menu template manager form: it saves navigation links, builds link URLs from
' page-type choices, runs small URL helpers and switches the form's panels between modes. A
' page-type radio handler fills txtURL with the public address and mstr_ActualURLPath with the
' module path under the entity pages folder, and SaveNavigationLink later reads both to insert or
' update an IG_WebMenu record. That save depends on shared form state set outside this code:
' mstr_Domain, mobj_WebMenuEditMode, mint_WebMenuID, mbol_ParentIsSecureURL and the parent menu ID
' stored in lblParentMenuData.Tag. The tab handlers set mobj_TemplateManagerMode, and txtSource
' tracks unsaved local edits through mbol_LocalFileHasChanges.
Imports System.IO
Imports ASP.EditWebCntnt_Configuration
Imports BelreNo
Imports Belbenix_Entities.Classification_Entities
Imports Belbenix_Entities
Imports WelviNo
Imports Newtonsoft.Json

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Validates the form, normalises the URL, then inserts a new menu item or updates item
    ''' mint_WebMenuID, depending on mobj_WebMenuEditMode. Failed validation and any other error are
    ''' thrown, so a caller that gets a return value always gets True.
    ''' </summary>
    Private Function SaveNavigationLink() As Boolean
        Dim bol_Ret As Boolean = False
        ' The URL is trimmed and lowercased here, so every stored URL below is lowercase.
        Dim str_Url As String = Me.txtURL.Text.Trim.ToLower
        Dim str_SecureUrl As String = ""

        Try
            'Validate user has filled out all data before saving
            If Me.NewNavigationValidation = True Then
                Dim obj As New IG_WebMenu

                'Determine if URL contains 'http://' in the text
                If Not str_Url.ToLower.Contains("http://") And Not str_Url.ToLower.Contains("https://") Then str_Url = "http://" & str_Url.ToLower
                str_Url = str_Url.ToLower.Replace("http:///", "http://")
                ' str_SecureUrl keeps the full address with its scheme. str_Url may be reduced to
                ' a path on the next step.
                str_SecureUrl = str_Url

                'Remove the domain from the url
                If Not Me.mbol_ParentIsSecureURL And Not Me.chkExternalLink.Checked Then
                    str_Url = RemoveRootDomainFromURL(Me.txtURL.Text.Trim.ToLower)
                End If

                'Determine if this url is a secure url
                If str_SecureUrl.ToLower.StartsWith("https://") Then Me.mbol_IsSecureURL = True

                ' The insert path builds a new record under the selected parent. The else path
                ' updates the existing record identified by mint_WebMenuID.
                If Me.mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewNavigationLink Then
                    Dim bolUpdateGlobalNav As Boolean = False

                    obj.Hide = 0
                    obj.MenuText = Me.txtMenu.Text.Trim
                    ' The parent ID comes from the label's Tag, so the parent must be chosen
                    ' before saving.
                    obj.ParentMenuID = Me.lblParentMenuData.Tag

                    'Set new window value is needed
                    If Me.rdoNewWindow.Checked Then obj.NavigateURLTarget = "_BLANK"

                    ' The new item is placed one after the value returned for its parent. For
                    ' example, a returned 4 gives SortIndex 5.
                    obj.SortIndex = obj.GetNextMenuItemSortIndex(Me.lblParentMenuData.Tag) + 1

                    ' There are four cases: new window or same window, crossed with external or
                    ' internal. In every insert case ActualURL ends up equal to NavigateURL.
                    If Me.rdoNewWindow.Checked Then
                        If chkExternalLink.Checked Then
                            ' An empty mstr_Domain falls back to the application's WebRoot. The
                            ' same fallback appears in every branch below.
                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            ' Both arms assign the full scheme-qualified address, so an inserted
                            ' external link always stores it whatever the secure flags say.
                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                                obj.ActualURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_SecureUrl
                                obj.ActualURL = str_SecureUrl
                            End If

                            obj.ExternalLink = 1
                            obj.NavigateURLTarget = "_BLANK"

                            If Me.tvWebMenu.SelectedNode.Level = 0 And Me.txtURL.Text.ToLower.StartsWith("https://") Then bolUpdateGlobalNav = True
                        Else
                            ' The branch below assigns ActualURL again, so this module path is not
                            ' the value that gets inserted.
                            obj.ActualURL = mstr_ActualURLPath
                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            ' For an internal link, a secure parent or an https address keeps the
                            ' full address. Otherwise the domain-relative path from
                            ' RemoveRootDomainFromURL is stored, for example "/about".
                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                                obj.ActualURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_Url
                                obj.ActualURL = str_Url
                            End If

                            obj.ExternalLink = 0
                            obj.NavigateURLTarget = "_BLANK"
                        End If

                        ' Every inserted item, in both window modes, is marked AdvancedCMS = 1.
                        obj.AdvancedCMS = 1
                        obj.InsertWebMenu(Nothing, Nothing)
                    Else
                        ' Same-window inserts mirror the new-window ones, but set no
                        ' NavigateURLTarget, so the "_BLANK" target is never written for them.
                        If chkExternalLink.Checked Then
                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                                obj.ActualURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_SecureUrl
                                obj.ActualURL = str_SecureUrl
                            End If

                            obj.ExternalLink = 1

                            If Me.tvWebMenu.SelectedNode.Level = 0 And Me.txtURL.Text.ToLower.StartsWith("https://") Then bolUpdateGlobalNav = True
                        Else
                            obj.ActualURL = mstr_ActualURLPath
                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                                obj.ActualURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_Url
                                obj.ActualURL = str_Url
                            End If

                            obj.ExternalLink = 0
                        End If

                        obj.AdvancedCMS = 1
                        obj.InsertWebMenu(Nothing, Nothing)
                    End If

                    'Insert the menu control for the global navigation if needed
                    If bolUpdateGlobalNav Then CreateMainNavigationFolder()
                Else
                    ' The edit path passes MenuText untrimmed, unlike the insert path. Each case
                    ' saves through UpdateWebMenuNavigateURLNew.
                    If Me.rdoNewWindow.Checked Then
                        If chkExternalLink.Checked Then
                            obj.MenuID = Me.mint_WebMenuID

                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_SecureUrl
                            End If

                            ' An external link opened in a new window always stores the full
                            ' address as ActualURL.
                            obj.ActualURL = str_SecureUrl
                            obj.MenuText = Me.txtMenu.Text
                            obj.ExternalLink = 1
                            obj.NavigateURLTarget = "_BLANK"
                            obj.UpdateWebMenuNavigateURLNew()
                        Else
                            obj.MenuID = Me.mint_WebMenuID

                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_Url
                            End If

                            ' In edit mode an internal link keeps ActualURL as the module path
                            ' from the page-type radio handlers. Choose a page type before saving,
                            ' or the earlier path is reused.
                            obj.ActualURL = mstr_ActualURLPath
                            obj.MenuText = Me.txtMenu.Text
                            obj.ExternalLink = 0
                            obj.NavigateURLTarget = "_BLANK"
                            obj.UpdateWebMenuNavigateURLNew()
                        End If
                    Else
                        If chkExternalLink.Checked Then
                            obj.MenuID = Me.mint_WebMenuID

                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_Url
                            End If

                            ' For external links str_Url was never domain-stripped, so this stores
                            ' the scheme-qualified address.
                            obj.ActualURL = str_Url
                            obj.MenuText = Me.txtMenu.Text
                            obj.ExternalLink = 1
                            obj.UpdateWebMenuNavigateURLNew()
                        Else
                            obj.MenuID = Me.mint_WebMenuID

                            If Me.mstr_Domain <> "" Then
                                obj.Domain = Me.mstr_Domain
                            Else
                                obj.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                            End If

                            If Me.mbol_ParentIsSecureURL Or Me.mbol_IsSecureURL Then
                                obj.NavigateURL = str_SecureUrl
                            Else
                                obj.NavigateURL = str_Url
                            End If

                            obj.ActualURL = mstr_ActualURLPath
                            obj.MenuText = Me.txtMenu.Text
                            obj.ExternalLink = 0
                            obj.UpdateWebMenuNavigateURLNew()
                        End If
                    End If

                    ' Only internal links regenerate the page's "Link Bar" HTML from the web file
                    ' being updated, then save it locally and send it to the server. External
                    ' links leave the page files unchanged.
                    If Not Me.chkExternalLink.Checked Then
                        'Update the page HTML
                        Dim str_HTML As String = Me.CreatePageHTML(Me.GetWebFileForUpdate, "Link Bar")
                        Me.SaveLocalFileAndSendToServer(str_HTML)
                    End If
                End If

                ' Reached only when validation passed and no call threw.
                bol_Ret = True
            Else
                ' This message is what the caller sees when validation fails.
                Throw New Exception("You have not completely filled out all required data.")
            End If
        Catch ex As Exception
            ' Rethrowing sends every failure to the caller, which shows or logs it.
            Throw ex
        End Try

        Return bol_Ret
    End Function

    ''' <summary>
    ''' Maps a stored actual path back to its site-relative form. For a "callanix" path the first three
    ''' segments are dropped and "wc" is cut from the front of each remaining segment, so
    ''' "/callanix/a/b/wcevents/list.aspx" becomes "/events/list.aspx". For an "external" path two
    ''' segments are dropped, so "external/x/page.aspx" becomes "/page.aspx". Any other path only
    ''' gains a leading "/". The input is lowercased first, and Nothing throws at ToLower.
    ''' </summary>
    Private Function RemoveEntityPath(ByVal strURL As String) As String
        Dim str_Ret As String = strURL.ToLower

        Try
            If str_Ret <> "" Then
                'Remove the / at the beginning if it exists.
                If str_Ret.StartsWith("/") Then str_Ret = str_Ret.Remove(0, 1)

                ' The split happens after the leading slash is removed, so segment 0 is the prefix
                ' word itself.
                Dim aryNodes As String() = str_Ret.Split("/"c)
                Dim int_Ctr As Integer
                If str_Ret.ToLower.StartsWith("callanix") Then
                    str_Ret = ""

                    For int_Ctr = 3 To aryNodes.Length - 1
                        ' Any segment that begins with "wc" loses those two letters, including a
                        ' file name such as "wcpage.aspx", which becomes "page.aspx".
                        If aryNodes(int_Ctr).StartsWith("wc") Then
                            str_Ret = str_Ret & "/" & aryNodes(int_Ctr).Remove(0, 2)
                        Else
                            str_Ret = str_Ret & "/" & aryNodes(int_Ctr)
                        End If
                    Next
                ElseIf str_Ret.ToLower.StartsWith("external") Then
                    str_Ret = ""

                    For int_Ctr = 2 To aryNodes.Length - 1
                        If aryNodes(int_Ctr).StartsWith("wc") Then
                            str_Ret = str_Ret & "/" & aryNodes(int_Ctr).Remove(0, 2)
                        Else
                            str_Ret = str_Ret & "/" & aryNodes(int_Ctr)
                        End If
                    Next
                End If

                ' A "callanix" or "external" path with too few segments builds "" above and comes back
                ' as "/". Only an empty input returns "" unchanged.
                If Not str_Ret.StartsWith("/") Then str_Ret = "/" & str_Ret
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return str_Ret
    End Function

    Private Function RemoveRootDomainFromURL(ByVal strURL As String) As String
        Dim str_Ret As String = ""

        Try
            If strURL.ToLower.Contains("http://") Then
                str_Ret = strURL.ToLower.Replace("http://", "")
                str_Ret = str_Ret.ToLower.Replace(Me.mstr_Domain.ToLower.Replace("http://", ""), "")
            ElseIf strURL.ToLower.Contains("https://") Then
                str_Ret = strURL.ToLower.Replace("https://", "")
                str_Ret = str_Ret.ToLower.Replace(Me.mstr_Domain, "")
            Else
                str_Ret = strURL.ToLower.Replace(Me.mstr_Domain, "")
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return str_Ret
    End Function

    Private Function GetDomainFromURL(ByVal strURL As String) As String
        Dim str_Ret As String = ""

        Try
            strURL = strURL.ToLower.Replace("http://", "")
            Dim aryNodes As String() = strURL.Split("/"c)
            str_Ret = aryNodes(0)
        Catch ex As Exception
            Throw ex
        End Try

        Return str_Ret
    End Function

    ''' <summary>
    ''' Loads every VirtualURLs row into a new table, with no filter. The adapter is disposed once
    ''' Fill returns.
    ''' </summary>
    Private Function GetVirtualURLsDataTable() As DataTable
        Dim tblVirtualURLs As New DataTable
        Dim dadapter As IG_Data

        dadapter = New IG_Data("")
        dadapter.GetDataAdapter("Select * From VirtualURLs", Nothing, Nothing, CommandType.Text, Nothing).Fill(tblVirtualURLs)
        dadapter.Dispose()

        Return tblVirtualURLs
    End Function

    ''' <summary>
    ''' Treats any path without a file extension as a directory. "pages/about.aspx" gives False,
    ''' while "pages/about" gives True.
    ''' </summary>
    Public Function NodeIsDirectory(ByVal NodeFullPath As String) As Boolean
        Dim bol_Ret As Boolean = True

        Try
            If System.IO.Path.GetExtension(NodeFullPath) <> "" Then bol_Ret = False
        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Ret
    End Function

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The match is on the tab's caption text, so renaming a tab in the designer stops its case
        ' from running. Any other tab leaves the mode unchanged.
        Select Case Me.TabControl1.SelectedTab.Text
            Case "Web Menu Tree View"
                Me.mobj_TemplateManagerMode = TemplateManagerModeEnum.WebMenu

                Me.GroupBox1.Visible = True
                Me.Panel1.Visible = True
                Me.GroupBox3.Visible = False
                ' In tree-view mode the right-hand panel is disabled. It is re-enabled when the
                ' Web Files tab is chosen.
                Me.SplitContainer1.Panel2.Enabled = False

                ' Switching back to the tree view clears the entry controls, discarding any
                ' unsaved input.
                ClearControls()
            Case "Web Files"
                Me.mobj_TemplateManagerMode = TemplateManagerModeEnum.WebFile

                Me.GroupBox1.Visible = False
                Me.Panel1.Visible = False
                Me.GroupBox3.Visible = True
                Me.SplitContainer1.Panel2.Enabled = True
                Me.GetWebFilesSetup()
        End Select
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        ' The selected tab can be Nothing, for example after TabPage13 is removed, so the guard
        ' avoids a NullReferenceException.
        If Not Me.TabControl2.SelectedTab Is Nothing Then
            Select Case Me.TabControl2.SelectedTab.Text
                Case "Virtual URLs"
                    ' The dataset is cleared first because Fill would otherwise append rows to
                    ' those from the last visit.
                    dsCodes.Clear()
                    ' The two LIKE patterns match actual paths that start with the entity folder
                    ' path, whether or not they have a leading slash. The value goes in as a
                    ' parameter, not as query text.
                    daCodes.SelectCommand.CommandText = "Select VirtualPath, ActualPath From VirtualURLs Where ActualPath like '/' + @EntityPath + '%' Or ActualPath like @EntityPath + '%'"
                    ' The parameters are cleared so that repeated tab switches do not add a second
                    ' @EntityPath.
                    daCodes.SelectCommand.Parameters.Clear()
                    daCodes.SelectCommand.Parameters.AddWithValue("@EntityPath", If(Me.mstr_PathFromRootToEntityPagesFolder, ""))
                    daCodes.Fill(dsCodes)
                    dgCodes.DataMember = dsCodes.Tables(0).TableName
            End Select
        End If
    End Sub

    Private Sub rdoSubCategoryDirectoryListing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSubCategoryDirectoryListing.CheckedChanged
        Try
            'Populate Sub Category URL
            If Not Me.ddSubCategory.SelectedValue Is Nothing Then
                If rdoSubCategoryDirectoryListing.Checked = True Then
                    ' Only the sub-category selection is checked for Nothing. A Nothing
                    ' ddCategory.SelectedValue throws here and is logged by the handler below.
                    Me.txtURL.Text = (Me.mstr_Domain & "/Directory/Directory.aspx?SubCategoryID=" & Me.ddSubCategory.SelectedValue.ToString & "&CategoryID=" & Me.ddCategory.SelectedValue.ToString & "&Title=" & Me.ddSubCategory.Text & "&AdKeyword=" & Me.ddSubCategory.Text).ToLower
                    Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCDirectory/Directory.aspx?SubCategoryID=" & Me.ddSubCategory.SelectedValue.ToString & "&CategoryID=" & Me.ddCategory.SelectedValue.ToString & "&Title=" & Me.ddSubCategory.Text & "&AdKeyword=" & Me.ddSubCategory.Text).ToLower
                End If
            End If
        Catch ex As Exception
            ' Every failure is recorded through IG_Error, with the user, database, form name and
            ' stack trace, and then shown to the user. Nothing is rethrown.
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the coupon list link pair that SaveNavigationLink later reads.
    ''' </summary>
    Private Sub rdoCouponList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCouponList.CheckedChanged
        Try
            'Populate Coupons Start Page URL
            If rdoCouponList.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Coupons/CouponList.aspx").ToLower
                ' A Nothing entity path joins as "", giving "/callanix//wccoupons/couponlist.aspx".
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCCoupons/CouponList.aspx").ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the events start page link pair. Other handlers that write the same target overwrite
    ''' it, so the last radio checked wins.
    ''' </summary>
    Private Sub rdoEventsStartPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEventsStartPage.CheckedChanged
        Try
            'Populate EventsStartPage URL
            If rdoEventsStartPage.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Events/EventsStartPage.aspx").ToLower
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCEvents/EventsStartPage.aspx").ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the category directory link from ddCategory's value and text, using the same pattern
    ''' as the sub-category handler without the SubCategoryID parameter. A Nothing SelectedValue
    ''' throws and is logged.
    ''' </summary>
    Private Sub rdoCategoryDirectoryListing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCategoryDirectoryListing.CheckedChanged
        Try
            'Populate Category URL
            If rdoCategoryDirectoryListing.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Directory/Directory.aspx?CategoryID=" & Me.ddCategory.SelectedValue.ToString & "&Title=" & Me.ddCategory.Text & "&AdKeyword=" & Me.ddCategory.Text).ToLower
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCDirectory/Directory.aspx?CategoryID=" & Me.ddCategory.SelectedValue.ToString & "&Title=" & Me.ddCategory.Text & "&AdKeyword=" & Me.ddCategory.Text).ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other page-type handlers, this one has no Try block, so an exception reaches the
    ''' caller of the event instead of IG_Error.
    ''' </summary>
    Private Sub rdoPortalLogin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPortalLogin.CheckedChanged
        'Populate Portal URL
        If rdoPortalLogin.Checked = True Then
            Me.txtURL.Text = (Me.mstr_Domain & "/Portal/PortalStartPage.aspx").ToLower
            Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCPortal/PortalStartPage.aspx").ToLower
        End If
    End Sub

    ''' <summary>
    ''' Uses the same events page as the start page handler, marked by a query flag that becomes
    ''' "?ce=true" after lowercasing.
    ''' </summary>
    Private Sub rdoCommunityCalendarStartPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCommunityCalendarStartPage.CheckedChanged
        Try
            'Populate Community Calendar Start URL
            If rdoCommunityCalendarStartPage.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Events/EventsStartPage.aspx?CE=True").ToLower
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCEvents/EventsStartPage.aspx?CE=True").ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Internal calendar variant. Its flag is lowercased to "?in=true".
    ''' </summary>
    Private Sub rdoInternalCalendarStartPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInternalCalendarStartPage.CheckedChanged
        Try
            'Populate Internal Calendar Start URL
            If rdoInternalCalendarStartPage.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Events/EventsStartPage.aspx?IN=True").ToLower
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCEvents/EventsStartPage.aspx?IN=True").ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Members-only calendar variant. Its flag is lowercased to "?mo=true".
    ''' </summary>
    Private Sub rdoMembersOnlyCalendarStartPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMembersOnlyCalendarStartPage.CheckedChanged
        Try
            'Populate Members Only Calendar Start URL
            If rdoMembersOnlyCalendarStartPage.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Events/EventsStartPage.aspx?MO=True").ToLower
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCEvents/EventsStartPage.aspx?MO=True").ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the directory start page link pair.
    ''' </summary>
    Private Sub rdoDirectorySearchPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDirectorySearchPage.CheckedChanged
        Try
            'Populate Directory Search Page URL
            If rdoDirectorySearchPage.Checked = True Then
                Me.txtURL.Text = (Me.mstr_Domain & "/Directory/DirectoryStartPage.aspx").ToLower
                Me.mstr_ActualURLPath = (Me.mstr_Domain & "/callanix/" & Me.mstr_PathFromRootToEntityPagesFolder & "/WCDirectory/DirectoryStartPage.aspx").ToLower
            End If
        Catch ex As Exception
            Dim obj As New IG_Error

            obj.ErrorDate = DateTime.Now.ToString
            obj.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            obj.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj.StackTrace = ex.StackTrace
            obj.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then obj.InnerException = ex.InnerException.ToString
            obj.FormName = Me.Name
            obj.RecordError()

            MessageBox.Show(ex.Message,
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' In EditAssociatedContentRecords mode the content dropdown is left alone. Otherwise checking
    ''' the radio loads the non-image content records, showing a wait cursor while they load.
    ''' </summary>
    Private Sub rdoExistingContent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoExistingContent.CheckedChanged
        'Enable the dropdown of web content to be used as the content for the page if user selects the radio button
        If Me.mobj_WebMenuEditMode <> WebMenuItemEditModeEnum.EditAssociatedContentRecords Then
            If Me.rdoExistingContent.Checked = True Then
                Me.Cursor = Cursors.WaitCursor
                Me.ddWebContent.Enabled = True

                GetWebContentRecordsThatARENOTImages()

                Me.Cursor = Cursors.Default
            Else
                Me.ddWebContent.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler and the other level handlers below only swap the diagram shown in PictureBox2.
    ''' On uncheck they do nothing, so the image stays until another level radio is checked.
    ''' </summary>
    Private Sub rdoGlobalLevel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoGlobalLevel.CheckedChanged
        If rdoGlobalLevel.Checked Then
            Me.PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_global")
            Me.PictureBox2.Visible = True
        End If
    End Sub

    Private Sub rdoParentLevel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoParentLevel.CheckedChanged
        If rdoParentLevel.Checked Then
            Me.PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_parent")
            Me.PictureBox2.Visible = True
        End If
    End Sub

    Private Sub rdoSameLevel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSameLevel.CheckedChanged
        If rdoSameLevel.Checked Then
            Me.PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_same")
            Me.PictureBox2.Visible = True
        End If
    End Sub

    Private Sub rdoChildLevel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChildLevel.CheckedChanged
        If rdoChildLevel.Checked Then
            Me.PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_child")
            Me.PictureBox2.Visible = True
        End If
    End Sub

    Private Sub rdoChildPagesUnderChild_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoChildPagesUnderChild.CheckedChanged
        If rdoChildPagesUnderChild.Checked Then
            Me.PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("My.Resources.cms_child2")
            Me.PictureBox2.Visible = True
        End If
    End Sub

    Private Sub rdoNewContent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNewContent.CheckedChanged
        If rdoNewContent.Checked Then
            ' Selecting new content replaces any HTML already typed in txtWebContentHTML with this
            ' placeholder text.
            Me.txtWebContentHTML.Text = "Thanks for visiting our new website.  Unfortunately, this page is currently still being developed.  If you need immediate information regarding this topic, please contact us directly.  Thank you for your patience and understanding."
        End If
    End Sub

    ''' <summary>
    ''' Checking External Link enables free URL typing, hides the module page choices and disables
    ''' the checkbox itself. The user therefore cannot uncheck it, and the else path runs only when
    ''' Checked is set from code. TabPage13 is then added back at the end of the tab list.
    ''' </summary>
    Private Sub chkExternalLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExternalLink.CheckedChanged
        If Me.chkExternalLink.Checked Then
            Me.txtURL.Enabled = True
            Me.TabControl2.TabPages.Remove(Me.TabPage13)
            Me.TabControl3.Visible = False
            Me.Panel4.Visible = False
            Me.chkExternalLink.Enabled = False
        Else
            Me.txtURL.Enabled = False
            Me.TabControl2.TabPages.Add(Me.TabPage13)
            Me.TabControl3.Visible = True
            Me.Panel4.Visible = True
        End If
    End Sub

    Private Sub txtSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSource.TextChanged
        ' Text changes made while a web file is first loading are not counted as edits. Only later
        ' typing marks the local file as changed.
        If Me.mbol_IntialWebFileLoading = False Then
            Me.mbol_LocalFileHasChanges = True
        Else
            Me.mbol_LocalFileHasChanges = False
        End If
    End Sub
End Class
