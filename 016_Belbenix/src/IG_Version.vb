' Restricts UI features in the standard edition by swapping live controls for grey look-alikes
' whose clicks only log the attempt and show a notice. Each Disable method checks the edition flag
' captured in the constructor. When it is set, the method builds a replacement that copies the
' original's text and position, attaches the matching Inactive click handler, adds it to the same
' parent and removes the original. The click handlers share one pattern: they write a
' restricted-access log entry for the current user, then show the enterprise-only message, even
' when logging fails. Menu items are handled recursively through their drop-down children.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports BelreNo

Public Class IG_Version

    ''' <summary>
    ''' Edition flag read once in the constructor; the Disable methods act only when it is True. An
    ''' instance keeps this value even if the application flag changes later.
    ''' </summary>
    Private mbol_WC_StandardVersion As Boolean = False

    ''' <summary>
    ''' Text and title of the notice that every Inactive click handler shows.
    ''' </summary>
    Private mstr_EnterpriseFeatureVersionRestrictedAccessMessage As String = "This feature is available in the BelbeNix CONNECT Enterprise version.  " &
                                                                             "Contact support@softwaresupport.example if you would like to see how this feature can help your organization."
    Private mstr_EnterpriseFeatureVersionRestrictedAccessMessageTitle As String = "Enterprise Version Feature"

    ''' <summary>
    ''' Sets the calling thread's culture to en-US, which also fixes the format that
    ''' DateTime.Now.ToString gives the access-log dates on this thread.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        If WC_ApplicationManager.ApplicationInstance.WC_StandardVersion Then
            mbol_WC_StandardVersion = True
        End If
    End Sub

    'Shared function for other objects or classes to use
    Public Shared Function IsStandardVersion() As Boolean
        ' Reads the application flag on every call instead of a cached instance value, so callers
        ' need no IG_Version object.
        Dim bolIsStandardVersion As Boolean = WC_ApplicationManager.ApplicationInstance.WC_StandardVersion
        Return bolIsStandardVersion
    End Function

#Region " MenuItem Code "

    ''' <summary>
    ''' A leaf item is replaced in place. An item with a submenu is kept and its children are
    ''' processed instead, so only leaves are ever greyed. A leaf must sit in another menu item's
    ''' drop-down, because its OwnerItem is used as the parent.
    ''' </summary>
    Public Sub DisableMainMenuItemForStandardVersionIfNecessary(ByVal Item As System.Windows.Forms.ToolStripMenuItem)
        If mbol_WC_StandardVersion = True Then
            If Item.HasDropDownItems = False Then
                Dim objParent As Windows.Forms.ToolStripMenuItem = Item.OwnerItem
                Dim intIndex As Integer = objParent.DropDownItems.IndexOf(Item)
                Dim newMenuItem As System.Windows.Forms.ToolStripMenuItem
                If Item.Image Is Nothing = False Then
                    ' Only the text and image are copied; the original's handlers, shortcut keys
                    ' and other settings are dropped along with it.
                    newMenuItem = New Windows.Forms.ToolStripMenuItem(Item.Text, Item.Image)
                Else
                    newMenuItem = New Windows.Forms.ToolStripMenuItem(Item.Text)
                End If
                newMenuItem.ForeColor = System.Drawing.SystemColors.GrayText
                AddHandler newMenuItem.Click, AddressOf InactiveMainMenuItemClick
                ' Inserting before removing keeps the position. The copy goes in at the original's
                ' index, say 2, which pushes the original to 3; Remove then takes the original out
                ' by reference and leaves the grey copy at 2.
                objParent.DropDownItems.Insert(intIndex, newMenuItem)
                objParent.DropDownItems.Remove(Item)
            Else
                LoopThruChildToolStripItems(Item)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logs the blocked menu choice under the item's text, then shows the notice.
    ''' </summary>
    Public Sub InactiveMainMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Try
                'Log the forbidden action on the SA behalf
                Dim objInactiveFeatureLog As New IG_RestrictedFeatureAccessLog
                objInactiveFeatureLog.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objInactiveFeatureLog.AccessDate = DateTime.Now.ToString
                objInactiveFeatureLog.FeatureName = CType(sender, System.Windows.Forms.ToolStripMenuItem).Text
                objInactiveFeatureLog.InsertRestrictedFeatureAccessLog()
            Catch exp As Exception
                'Just Eat Error
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Exit Sub still runs the outer Finally, so after a logging failure the user sees
                ' the error box and then the notice.
                Exit Sub
            End Try
        Finally
            'Send the user a warning message
            MessageBox.Show(mstr_EnterpriseFeatureVersionRestrictedAccessMessage, mstr_EnterpriseFeatureVersionRestrictedAccessMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Each replacement inserts one item and removes one, so the count and the indexes of later
    ''' siblings stay the same while this loop walks by index. Separators and other non-menu items
    ''' are skipped.
    ''' </summary>
    Private Sub LoopThruChildToolStripItems(ByVal ParentItem As System.Windows.Forms.ToolStripMenuItem)
        Try
            For _idx As Integer = 0 To ParentItem.DropDownItems.Count - 1 Step 1
                Dim _item As System.Windows.Forms.ToolStripItem = ParentItem.DropDownItems.Item(_idx)
                If TypeOf _item Is System.Windows.Forms.ToolStripMenuItem Then
                    Dim _innerItem As System.Windows.Forms.ToolStripMenuItem = CType(_item, Windows.Forms.ToolStripMenuItem)
                    DisableMainMenuItemForStandardVersionIfNecessary(_innerItem)
                End If
            Next
        Catch exp As Exception
            Throw exp
        End Try
    End Sub

#End Region

#Region " LinkLabel Code "

    ''' <summary>
    ''' Copies the text, location and anchor but not the size or font. The copy is added to the same
    ''' parent and raised to the front before the original is removed, so the original must already
    ''' have a parent.
    ''' </summary>
    Public Sub DisableLinkLabelForStandardVersionIfNecessary(ByVal LinkLabel As LinkLabel)
        If mbol_WC_StandardVersion = True Then
            Dim newLinkLabel As New LinkLabel
            newLinkLabel.Text = LinkLabel.Text
            newLinkLabel.ForeColor = System.Drawing.SystemColors.GrayText
            ' All link colours are set to grey, so the copy looks the same whether its link is
            ' enabled, disabled or visited.
            newLinkLabel.DisabledLinkColor = System.Drawing.SystemColors.GrayText
            newLinkLabel.VisitedLinkColor = System.Drawing.SystemColors.GrayText
            newLinkLabel.LinkColor = System.Drawing.SystemColors.GrayText
            ' The copy is handled through Click, so a click anywhere on the control triggers the
            ' notice.
            AddHandler newLinkLabel.Click, AddressOf InactiveLinkLabelClick
            newLinkLabel.Location = LinkLabel.Location
            newLinkLabel.Anchor = LinkLabel.Anchor
            LinkLabel.Parent.Controls.Add(newLinkLabel)
            newLinkLabel.BringToFront()
            LinkLabel.Parent.Controls.Remove(LinkLabel)
        End If
    End Sub

    ''' <summary>
    ''' Logs the attempt as the form name, a dash and the link text, e.g. MainForm - Export. If the
    ''' control is not on a form, FindForm returns Nothing, building the name fails, and the error
    ''' box appears before the notice.
    ''' </summary>
    Public Sub InactiveLinkLabelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Try
                'Log the forbidden action on the SA behalf
                Dim objInactiveFeatureLog As New IG_RestrictedFeatureAccessLog
                objInactiveFeatureLog.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objInactiveFeatureLog.AccessDate = DateTime.Now.ToString
                objInactiveFeatureLog.FeatureName = CType(sender, System.Windows.Forms.LinkLabel).FindForm().Name + " - " + CType(sender, System.Windows.Forms.LinkLabel).Text
                objInactiveFeatureLog.InsertRestrictedFeatureAccessLog()
            Catch exp As Exception
                'Just Eat Error
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
        Finally
            'Send the user a warning message
            MessageBox.Show(mstr_EnterpriseFeatureVersionRestrictedAccessMessage, mstr_EnterpriseFeatureVersionRestrictedAccessMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region " Button Code "

    ''' <summary>
    ''' Same swap as for link labels; the original's size, font and image are not carried over.
    ''' </summary>
    Public Sub DisableButtonForStandardVersionIfNecessary(ByVal Button As System.Windows.Forms.Button)
        If mbol_WC_StandardVersion = True Then
            Dim newButton As New Button
            newButton.Text = Button.Text
            newButton.ForeColor = System.Drawing.SystemColors.GrayText
            AddHandler newButton.Click, AddressOf InactiveButtonClick
            newButton.Location = Button.Location
            newButton.Anchor = Button.Anchor
            Button.Parent.Controls.Add(newButton)
            newButton.BringToFront()
            Button.Parent.Controls.Remove(Button)
        End If
    End Sub

    ''' <summary>
    ''' Logs the attempt as the form name and button text, then shows the notice.
    ''' </summary>
    Public Sub InactiveButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Try
                'Log the forbidden action on the SA behalf
                Dim objInactiveFeatureLog As New IG_RestrictedFeatureAccessLog
                objInactiveFeatureLog.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objInactiveFeatureLog.AccessDate = DateTime.Now.ToString
                objInactiveFeatureLog.FeatureName = CType(sender, System.Windows.Forms.Button).FindForm().Name + " - " + CType(sender, System.Windows.Forms.Button).Text
                objInactiveFeatureLog.InsertRestrictedFeatureAccessLog()
            Catch exp As Exception
                'Just Eat Error
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
        Finally
            'Send the user a warning message
            MessageBox.Show(mstr_EnterpriseFeatureVersionRestrictedAccessMessage, mstr_EnterpriseFeatureVersionRestrictedAccessMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region " CheckBox Code "

    ''' <summary>
    ''' Same swap again. AutoSize lets the grey copy fit its text, since the original's size is not
    ''' copied.
    ''' </summary>
    Public Sub DisableCheckboxForStandardVersionIfNecessary(ByVal CheckBox As System.Windows.Forms.CheckBox)
        If mbol_WC_StandardVersion = True Then
            Dim newCheckBox As New CheckBox
            newCheckBox.Text = CheckBox.Text
            newCheckBox.ForeColor = System.Drawing.SystemColors.GrayText
            AddHandler newCheckBox.Click, AddressOf InactiveCheckBoxClick
            newCheckBox.AutoSize = True
            newCheckBox.Location = CheckBox.Location
            newCheckBox.Anchor = CheckBox.Anchor
            CheckBox.Parent.Controls.Add(newCheckBox)
            newCheckBox.BringToFront()
            CheckBox.Parent.Controls.Remove(CheckBox)
        End If
    End Sub

    ''' <summary>
    ''' A click on a CheckBox toggles Checked before Click is raised. The Finally block therefore
    ''' unchecks it again on every path, including after a logging failure.
    ''' </summary>
    Public Sub InactiveCheckBoxClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Try
                'Log the forbidden action on the SA behalf
                Dim objInactiveFeatureLog As New IG_RestrictedFeatureAccessLog
                objInactiveFeatureLog.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objInactiveFeatureLog.AccessDate = DateTime.Now.ToString
                objInactiveFeatureLog.FeatureName = CType(sender, System.Windows.Forms.CheckBox).FindForm().Name + " - " + CType(sender, System.Windows.Forms.CheckBox).Text
                objInactiveFeatureLog.InsertRestrictedFeatureAccessLog()
            Catch exp As Exception
                'Just Eat Error
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
        Finally
            'Send the user a warning message
            MessageBox.Show(mstr_EnterpriseFeatureVersionRestrictedAccessMessage, mstr_EnterpriseFeatureVersionRestrictedAccessMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            'Make sure the checkbox stays unchecked
            DirectCast(sender, System.Windows.Forms.CheckBox).Checked = False
        End Try
    End Sub

#End Region

#Region " TabPage Code "

    ''' <summary>
    ''' Builds an empty replacement page: the original's child controls are not moved. Controls.Add
    ''' appends the page, so the grey tab ends up last in the TabControl rather than in the
    ''' original's place.
    ''' </summary>
    Public Sub DisableTabPageForStandardVersionIfNecessary(ByVal TabPage As System.Windows.Forms.TabPage)
        If mbol_WC_StandardVersion = True Then
            Dim newTabPage As New TabPage
            newTabPage.Text = TabPage.Text
            newTabPage.ForeColor = System.Drawing.SystemColors.GrayText
            AddHandler newTabPage.Click, AddressOf InactiveTabPageClick
            newTabPage.AutoSize = True
            newTabPage.Location = TabPage.Location
            newTabPage.Anchor = TabPage.Anchor
            TabPage.Parent.Controls.Add(newTabPage)
            TabPage.Parent.Controls.Remove(TabPage)
        End If
    End Sub

    ''' <summary>
    ''' Logs the attempt as the form name and tab text, then shows the notice.
    ''' </summary>
    Public Sub InactiveTabPageClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Try
                'Log the forbidden action on the SA behalf
                Dim objInactiveFeatureLog As New IG_RestrictedFeatureAccessLog
                objInactiveFeatureLog.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                objInactiveFeatureLog.AccessDate = DateTime.Now.ToString
                objInactiveFeatureLog.FeatureName = CType(sender, System.Windows.Forms.TabPage).FindForm().Name + " - " + CType(sender, System.Windows.Forms.TabPage).Text
                objInactiveFeatureLog.InsertRestrictedFeatureAccessLog()
            Catch exp As Exception
                'Just Eat Error
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
        Finally
            'Send the user a warning message
            MessageBox.Show(mstr_EnterpriseFeatureVersionRestrictedAccessMessage, mstr_EnterpriseFeatureVersionRestrictedAccessMessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

End Class
