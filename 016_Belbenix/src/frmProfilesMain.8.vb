' Handles the affiliation-code, notes, member-information and link actions of the profile form,
' all keyed by the profile ID in txtProfileID. Two tree views show available and assigned
' affiliation codes. Their NodeMouseClick handlers keep _selectedAvailableAffCodes and
' _selectedSelectedAffCodes in step with node colours, and cmdAdd_Click and cmdRemove_Click read
' those lists. For each code they write or delete a profile affiliation, clear the directory cache
' for the profile and, for entity codes, open frmMemberActivityInsert as a dialog. SaveMemberInfo
' runs the member check and the insert or update inside one SQL transaction on SqlConnection1.
Option Explicit On

Imports System.Data.SqlClient
Imports BelreNo
Imports BelreNo.WC_ApplicationManager
Imports TeltaTia
Imports WC_Comm
Imports SyvaLio
Imports SyvaLio.ConfigSettings

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

#Region "Members"

#End Region


    ''' <summary>
    ''' Runs only after a Yes answer. It inserts one profile affiliation per code in
    ''' _selectedAvailableAffCodes, then reloads the lists through GetProfileAffCodes. Any exception
    ''' is logged through IG_Error and shown, and is not rethrown, so the cursor reset after the Try
    ''' always runs.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Me.Cursor = Cursors.WaitCursor

        Try


            Dim wcYesNoResponse As DialogResult = MessageBox.Show("Are you sure you want to add this affiliation and any related affiliations?", "Message", _
                                                  MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            Dim yesNo As String = wcYesNoResponse.ToString()

            ' DialogResult.Yes.ToString() is "Yes", so this is the Yes button check. No, or
            ' closing the box, skips all work.
            If yesNo = "Yes" Then

                ' The click handlers only add the text of level-1 nodes, so clicking a top-level
                ' node never fills this list. An empty list gets the message in the Else branch.
                If _selectedAvailableAffCodes.Count > 0 Then

                    For Each Code As String In _selectedAvailableAffCodes
                        Dim item As New IG_ProfileAffCode
                        Dim selectedItem As String = ""


                        selectedItem = Code

                        ' Parsed on every pass. A non-numeric ID throws into the Catch, and codes
                        ' inserted on earlier passes stay inserted.
                        item.ProfileID = CInt(txtProfileID.Text)

                        item.AffCode = selectedItem

                        item.InsertAffCode(Nothing, Nothing)

                        Dim clearCachedProfile = New WC_DirectoryManager()

                        ' Clears the cache once per code, each time with a one-item list holding
                        ' the same profile ID.
                        clearCachedProfile.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(item.ProfileID))

                        Dim affiliation = New IG_Affiliation()
                        ' The dialog is modal, so the loop waits at each entity code. Selecting
                        ' three entity codes opens three dialogs, in the order of the list.
                        If affiliation.IsEntityAffCode(selectedItem) Then

                            'Add a record to either show in either a newsletter (MEMBERLIST, MEMBERMOD) or show in membership statistics
                            Dim memberActivityInsertForm As New frmMemberActivityInsert
                            memberActivityInsertForm.txtProfileID.Text = txtProfileID.Text
                            memberActivityInsertForm.EntityID = affiliation.AffCodeEntityID(selectedItem)
                            memberActivityInsertForm.IsDialog = True
                            memberActivityInsertForm.ShowDialog()
                        End If

                    Next

                    Me.GetProfileAffCodes()
                    MessageBox.Show("Affiliation Code Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    MessageBox.Show("Please select a valid Affiliation Code, not an Affiliation Code Type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception

            Dim wcError As New IG_Error

            wcError.ErrorDate = DateTime.Now.ToString
            wcError.UserName = ApplicationInstance.WC_Username
            wcError.DBName = ApplicationInstance.InitialCatalog
            wcError.StackTrace = ex.StackTrace
            wcError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                wcError.InnerException = ex.InnerException.ToString
            End If

            wcError.FormName = Me.Name
            wcError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub 'cmdAdd_Click

    ''' <summary>
    ''' Mirrors cmdAdd_Click for removal, using _selectedSelectedAffCodes. For an entity code it can
    ''' also run drop actions for every config group tied to the entity before opening the
    ''' member-activity dialog. The Finally block restores the cursor on both the normal and the
    ''' error path.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim wcYesNoResponse As DialogResult = System.Windows.Forms.MessageBox.Show("Are you sure you want to remove the selected affiliation(s) and any related affiliations?", "Message", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            Dim yesNo As String = wcYesNoResponse.ToString()

            If yesNo = "Yes" Then

                If _selectedSelectedAffCodes.Count > 0 Then
                    Dim i As Integer = 0

                    For Each Code As String In _selectedSelectedAffCodes

                        Dim intProfileID As Integer = CType(txtProfileID.Text, Integer)

                        Dim itemRemove As New IG_ProfileAffCode
                        itemRemove.ProfileID = intProfileID
                        itemRemove.AffCode = Code
                        itemRemove.DeleteAffCode(Nothing, Nothing)

                        itemRemove = Nothing

                        Dim clearCachedProfile = New WC_DirectoryManager()

                        clearCachedProfile.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(intProfileID))

                        Dim affiliation = New IG_Affiliation()
                        If affiliation.IsEntityAffCode(Code) Then

                            ' An ID that is not positive skips the config lookup and drop actions,
                            ' but the member-activity dialog below still opens.
                            Dim EntityID = affiliation.AffCodeEntityID(Code)

                            'Make sure this has an entityID
                            If EntityID > 0 Then

                                Dim configSettingClient = New WC_ConfigSettingClient()

                                ' Finds settings in the Membership group whose EntityID setting
                                ' equals this entity's ID. Each match's SettingBatch is later used
                                ' as a group name.
                                Dim searchByName = New ConfigSettingSearchDto() With {
                                    .PageNumber = 0,
                                    .PageSize = 0,
                                    .SettingName = "EntityID",
                                    .SettingValue = EntityID.ToString(),
                                    .SettingGroup = "Membership"
                                }

                                Dim searchResult = configSettingClient.Search(searchByName)


                                'If there are any config group for an entity
                                If searchResult IsNot Nothing AndAlso searchResult.Result.Any() Then

                                    'Ask the user if he/she wants to drop the member from are associated config groups
                                    Dim result = MessageBox.Show($"Do you want to run the drop actions for the entity: {Code}?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

                                    ' The user is asked once per entity code, not once per config
                                    ' group, so one Yes runs drops for every group found.
                                    If result = DialogResult.Yes Then

                                        'Run the drop action for every config group associated with the entity
                                        Using client = New WebAPIClient()

                                            ' Each group is dropped on its own. A failed group
                                            ' shows its own message and the loop moves on, and the
                                            ' Using block disposes the client after the last
                                            ' group.
                                            For Each group In searchResult.Result.Select(Function(x) x.SettingBatch)

                                                Dim dropMemberResult = client.Membership.DropMemberFromEntity(intProfileID, group)

                                                ' A null result counts as success. Only an explicit
                                                ' Success of False is reported.
                                                If dropMemberResult IsNot Nothing AndAlso Not dropMemberResult.Success Then

                                                    Dim errorMessage = ""

                                                    If dropMemberResult.ResultMessages IsNot Nothing AndAlso dropMemberResult.ResultMessages.Any() Then

                                                        ' Keeps only non-blank messages, joined by CRLF. For
                                                        ' example, messages "A", null, " " and "B" give "A",
                                                        ' a line break, then "B".
                                                        errorMessage = String.Join(vbCrLf, dropMemberResult.ResultMessages.Where(Function(x) x IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(x.Message)).Select(Function(x) x.Message).ToArray())

                                                    End If

                                                    ' Used when every returned message was null or
                                                    ' blank, or no messages came back.
                                                    If String.IsNullOrWhiteSpace(errorMessage) Then
                                                        errorMessage = "Unknown error occured."
                                                    End If

                                                    MessageBox.Show(Me, errorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                                End If

                                            Next

                                        End Using

                                    End If
                                End If
                            End If

                            Dim memberActivityInsertForm As New frmMemberActivityInsert
                            memberActivityInsertForm.txtProfileID.Text = Me.txtProfileID.Text
                            ' The entity ID is fetched again here, since EntityID above exists
                            ' only inside the If block.
                            memberActivityInsertForm.EntityID = affiliation.AffCodeEntityID(Code)
                            memberActivityInsertForm.IsDialog = True
                            memberActivityInsertForm.ShowDialog()

                        End If


                    Next

                    ' Unlike cmdAdd_Click, the success message appears before the lists are
                    ' reloaded.
                    MessageBox.Show("Affliation Code Changes Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.GetProfileAffCodes()

                Else
                    MessageBox.Show("Please select a valid Affiliation Code to remove.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If 'If yesNo = "Yes" Then

        Catch ex As Exception

            Dim wcError As New IG_Error

            wcError.ErrorDate = DateTime.Now.ToString
            wcError.UserName = ApplicationInstance.WC_Username
            wcError.DBName = ApplicationInstance.InitialCatalog
            wcError.StackTrace = ex.StackTrace
            wcError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                wcError.InnerException = ex.InnerException.ToString
            End If

            wcError.FormName = Me.Name
            wcError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub 'cmdRemove_Click

    ''' <summary>
    ''' Maintains a multi-select over the available codes, since native selection is cancelled in
    ''' BeforeSelect. Only left clicks on level-1 nodes count. Ctrl toggles one node, Shift selects
    ''' a range from the last clicked node, and a plain click selects just that node. Highlight
    ''' colours are the only visible marker of the list's contents.
    ''' </summary>
    Private Sub trvAffCodes_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvAffCodes.NodeMouseClick
        If e IsNot Nothing AndAlso e.Node IsNot Nothing AndAlso e.Node.Level = 1 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim selectedNodeStr As String = e.Node.Text
                If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                    'CTRL key down.

                    'Allow the user to select individual items by ctrl clicking
                    If _selectedAvailableAffCodes.Contains(selectedNodeStr) Then
                        e.Node.BackColor = Color.White
                        e.Node.ForeColor = SystemColors.ControlText
                        _selectedAvailableAffCodes.Remove(selectedNodeStr)
                    Else
                        e.Node.BackColor = SystemColors.Highlight
                        e.Node.ForeColor = SystemColors.HighlightText
                        _selectedAvailableAffCodes.Add(selectedNodeStr)
                    End If

                ElseIf (Control.ModifierKeys And Keys.Shift) = Keys.Shift AndAlso _lastSelectedSelectedAvailableAffCodeNode IsNot Nothing Then
                    'Shift key down.

                    'Allow the user to select multiple items in the treeview
                    For Each tn As TreeNode In trvAffCodes.Nodes
                        ' Resets colours through the whole tree, children included, so the new
                        ' range is painted on a clean tree.
                        TraverseTreeWithAction(tn, Sub(tn2 As TreeNode)
                                                       tn2.BackColor = Color.White
                                                       tn2.ForeColor = SystemColors.ControlText
                                                   End Sub)
                    Next
                    _selectedAvailableAffCodes.Clear()
                    ' The range includes both ends and can span several top-level groups,
                    ' whichever of the two nodes comes first in the tree.
                    Dim selectedNodes As List(Of TreeNode) = SelectTreeNodes(_lastSelectedSelectedAvailableAffCodeNode, e.Node)
                    _selectedAvailableAffCodes.AddRange(selectedNodes.Select(Function(x) x.Text))
                    For Each tn As TreeNode In selectedNodes
                        tn.BackColor = SystemColors.Highlight
                        tn.ForeColor = SystemColors.HighlightText
                    Next

                Else
                    For Each tn As TreeNode In trvAffCodes.Nodes
                        TraverseTreeWithAction(tn, Sub(tn2 As TreeNode)
                                                       tn2.BackColor = Color.White
                                                       tn2.ForeColor = SystemColors.ControlText
                                                   End Sub)
                    Next
                    e.Node.BackColor = SystemColors.Highlight
                    e.Node.ForeColor = SystemColors.HighlightText
                    _selectedAvailableAffCodes.Clear()
                    _selectedAvailableAffCodes.Add(selectedNodeStr)
                End If
                ' The anchor moves on every left click, Ctrl toggles included, so the next Shift
                ' range starts from the most recently clicked node.
                _lastSelectedSelectedAvailableAffCodeNode = e.Node
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same selection logic as trvAffCodes_NodeMouseClick, applied to the assigned-codes tree with
    ''' its own list and anchor. A change to one handler usually needs the same change in the other.
    ''' </summary>
    Private Sub trvSelectedAffCodes_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvSelectedAffCodes.NodeMouseClick
        If e IsNot Nothing AndAlso e.Node IsNot Nothing AndAlso e.Node.Level = 1 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim selectedNodeStr As String = e.Node.Text
                If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                    'CTRL key down.

                    'Allow the user to select individual items by ctrl clicking
                    If _selectedSelectedAffCodes.Contains(selectedNodeStr) Then
                        e.Node.BackColor = Color.White
                        e.Node.ForeColor = SystemColors.ControlText
                        _selectedSelectedAffCodes.Remove(selectedNodeStr)
                    Else
                        e.Node.BackColor = SystemColors.Highlight
                        e.Node.ForeColor = SystemColors.HighlightText
                        _selectedSelectedAffCodes.Add(selectedNodeStr)
                    End If

                ElseIf (Control.ModifierKeys And Keys.Shift) = Keys.Shift AndAlso _lastSelectedSelectedNode IsNot Nothing Then
                    'Shift key down.

                    'Allow the user to select multiple items in the treeview
                    For Each tn As TreeNode In trvSelectedAffCodes.Nodes
                        TraverseTreeWithAction(tn, Sub(tn2 As TreeNode)
                                                       tn2.BackColor = Color.White
                                                       tn2.ForeColor = SystemColors.ControlText
                                                   End Sub)
                    Next
                    _selectedSelectedAffCodes.Clear()
                    Dim selectedNodes As List(Of TreeNode) = SelectTreeNodes(_lastSelectedSelectedNode, e.Node)
                    _selectedSelectedAffCodes.AddRange(selectedNodes.Select(Function(x) x.Text))
                    For Each tn As TreeNode In selectedNodes
                        tn.BackColor = SystemColors.Highlight
                        tn.ForeColor = SystemColors.HighlightText
                    Next

                Else
                    For Each tn As TreeNode In trvSelectedAffCodes.Nodes
                        TraverseTreeWithAction(tn, Sub(tn2 As TreeNode)
                                                       tn2.BackColor = Color.White
                                                       tn2.ForeColor = SystemColors.ControlText
                                                   End Sub)
                    Next
                    e.Node.BackColor = SystemColors.Highlight
                    e.Node.ForeColor = SystemColors.HighlightText
                    _selectedSelectedAffCodes.Clear()
                    _selectedSelectedAffCodes.Add(selectedNodeStr)
                End If
                _lastSelectedSelectedNode = e.Node
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns every level-1 node between two level-1 nodes, inclusive, in tree order, or an empty
    ''' list if either is Nothing or not at level 1. The parents are root nodes, so Parent.Index is
    ''' a position in TreeView.Nodes. The two nodes are ordered by parent index and then child
    ''' index, so the earlier node ends up in firstParentNode.
    ''' </summary>
    Private Function SelectTreeNodes(firstNode As TreeNode, secondNode As TreeNode) As List(Of TreeNode)
        Dim selectedNodes As New List(Of TreeNode)
        If firstNode IsNot Nothing AndAlso secondNode IsNot Nothing AndAlso firstNode.Level = 1 AndAlso secondNode.Level = 1 Then
            Dim firstParentNode As TreeNode = firstNode
            Dim secondParentNode As TreeNode = secondNode
            ' Example: first node is child 3 of root 2 and second node is child 1 of root 0. Root
            ' 2 comes after root 0, so they swap, and the range runs from root 0 child 1 to root 2
            ' child 3.
            If firstNode.Parent.Index > secondNode.Parent.Index OrElse (firstNode.Parent.Index = secondNode.Parent.Index AndAlso firstNode.Index > secondNode.Index) Then
                firstParentNode = secondNode
                secondParentNode = firstNode
            End If

            Dim nodeIndex As Integer = firstParentNode.Index
            ' Continuing the example: root 0 skips 1 child and takes the rest, root 1 takes all
            ' its children, and root 2 takes children 0 through 3.
            For index As Integer = firstParentNode.Parent.Index To secondParentNode.Parent.Index
                Dim parentNode As TreeNode = firstParentNode.TreeView.Nodes.Item(index)
                ' The last parent takes its children from nodeIndex up to the end node. Within one
                ' parent, from child 1 to child 4 gives 4 + 1 - 1 = 4 nodes. Earlier parents ask
                ' for Nodes.Count, which Take cuts to what remains after Skip.
                Dim count As Integer = If(index = secondParentNode.Parent.Index, secondParentNode.Index + 1 - nodeIndex, parentNode.Nodes.Count)
                selectedNodes.AddRange(parentNode.Nodes.Cast(Of TreeNode)().Skip(nodeIndex).Take(count))
                nodeIndex = 0 'Set NodeIndex to the start of the next parent node for the next iteration
            Next
        End If
        Return selectedNodes
    End Function

    ''' <summary>
    ''' Cancelling every native selection in both trees leaves the colours set by the click handlers
    ''' as the only sign of selection.
    ''' </summary>
    Private Sub trvSelectedAffCodes_BeforeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trvSelectedAffCodes.BeforeSelect, trvAffCodes.BeforeSelect
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Applies action to the node and then, depth first, to every descendant. An exception from
    ''' action is swallowed for that node and the walk goes on with its children.
    ''' </summary>
    Private Sub TraverseTreeWithAction(ByVal tree As TreeNode, ByVal action As Action(Of TreeNode))
        Try
            action.Invoke(tree)
        Catch
        End Try
        If tree.Nodes IsNot Nothing Then
            For Each node In tree.Nodes
                TraverseTreeWithAction(node, action)
            Next
        End If
    End Sub

    ''' <summary>
    ''' After a Yes answer, saves the notes text for the profile and shows whatever message
    ''' SaveNotesText returns.
    ''' </summary>
    Private Sub cmdSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveNotes.Click

        Dim wcYesNoResponse As DialogResult = MessageBox.Show("Are you sure you want to save the Profile Notes?", "Message", _
                                                              MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        Dim yesNo As String = wcYesNoResponse.ToString()

        If yesNo = "Yes" Then

            Dim wcSaveNotes As New IG_ProfileNotes
            wcSaveNotes.ProfileID = CInt(txtProfileID.Text)
            wcSaveNotes.NotesText = txtProfileNotes.Text
            MessageBox.Show(wcSaveNotes.SaveNotesText(), "Message", MessageBoxButtons.OK, _
                                          MessageBoxIcon.Information)

        End If

    End Sub 'cmdSaveNotes_Click 

    ''' <summary>
    ''' Fills an IG_Member from the form, with the dues and type fields fixed at zero or empty. It
    ''' updates the record if the profile is already a member and inserts it otherwise. The check
    ''' and the write share one connection and transaction, which is committed at the end. On any
    ''' exception the transaction goes to RollBackTransaction, and Finally closes the connection if
    ''' it is open.
    ''' </summary>
    Private Sub SaveMemberInfo()
        ' SqlConnection1 must be closed on entry, because SqlConnection.Open on an open connection
        ' throws. Open and BeginTransaction run before the Try, so their failures skip the
        ' rollback and close.
        Me.SqlConnection1.Open()
        Dim SqlTran As SqlTransaction = Me.SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            Dim wcSaveMember As New IG_Member

            Dim intMemberInactive As Boolean

            If chkMemberInactive.Checked = True Then
                intMemberInactive = True
            Else
                intMemberInactive = False
            End If

            wcSaveMember.ProfileID = CInt(txtProfileID.Text)
            ' Dates are stored as strings in the current culture's format.
            wcSaveMember.DateChanged = DateTime.Now.ToString
            wcSaveMember.DuesAmountPerCycle = 0
            wcSaveMember.DuesBasePrice = 0
            wcSaveMember.DuesCalcMonth = 0
            wcSaveMember.DuesCycle = ""
            wcSaveMember.DuesFlatFee = 0
            wcSaveMember.DuesType = ""
            wcSaveMember.Inactive = intMemberInactive
            wcSaveMember.MemberSince = Me.dteMemberSince.Value.ToString
            wcSaveMember.MemberSource = ddMemberSource.Text
            wcSaveMember.MemberType = ""
            wcSaveMember.Notes = txtMemberNotes.Text
            wcSaveMember.YearlyAmount = 0

            ' Passing the same connection and transaction keeps the membership check inside the
            ' transaction that does the write.
            If wcSaveMember.IsCurrentlyAMember(wcSaveMember.ProfileID, Me.SqlConnection1, SqlTran) = True Then
                ' The result message box is modal and appears before Commit, so the transaction
                ' stays open until the user closes it.
                MessageBox.Show(wcSaveMember.UpdateMemberRecord(Me.SqlConnection1, SqlTran), "Message", MessageBoxButtons.OK, _
                                                                             MessageBoxIcon.Information)
            Else
                MessageBox.Show(wcSaveMember.InsertMemberRecord(Me.SqlConnection1, SqlTran), "Message", MessageBoxButtons.OK, _
                                              MessageBoxIcon.Information)
            End If
            wcSaveMember = Nothing
            intMemberInactive = Nothing
            SqlTran.Commit()

        Catch ex As Exception
            IG_SQLTransaction.RollBackTransaction(SqlTran, ex)
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Waits for the user to confirm, then saves through SaveMemberInfo.
    ''' </summary>
    Private Sub cmdSaveMemberInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveMemberInfo.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wcYesNoResponse As DialogResult = MessageBox.Show("Are you sure you want to save the Member Information?", "Message", _
                                              MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        Dim yesNo As String = wcYesNoResponse.ToString()

        If yesNo = "Yes" Then
            SaveMemberInfo()
        End If
        Me.Cursor = Cursors.Default
    End Sub 'cmdSaveMemberInfo_Click

    Private Sub lnkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        Try
            ' Starts a process from whatever text is in txtWebsite. Any failure is rethrown to the
            ' caller.
            System.Diagnostics.Process.Start(txtWebsite.Text)
        Catch ex As Exception
            Throw ex

        End Try
    End Sub 'lnkWebsite_LinkClicked 

    ''' <summary>
    ''' Opens frmMailer as a maximized MDI child of this form's parent, with this profile's ID as
    ''' its only selected recipient, then calls ShowInSelvaTix.
    ''' </summary>
    Private Sub lnkEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEmail.LinkClicked
        Try
            Dim Mailer As New frmMailer
            Mailer.lstTOProfileIDs.Items.Clear()
            Mailer.lstTOProfileIDs.Items.Add(txtProfileID.Text)
            Mailer.lstTOProfileIDs.SelectedIndex = 0
            Mailer.MdiParent = Me.MdiParent
            Mailer.WindowState = FormWindowState.Maximized
            Mailer.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub 'lnkEmail_LinkClicked

    Private Sub lnkGetMap_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetMap.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            If String.IsNullOrWhiteSpace(txtAddress1.Text) = False AndAlso String.IsNullOrWhiteSpace(txtCity.Text) = False AndAlso String.IsNullOrWhiteSpace(ddState.Text) = False Then
                ' HttpUtility.UrlEncode turns spaces into + and commas into %2c. For example, "1
                ' Main St", "Springfield", "IL" with empty zip and country becomes
                ' "1+Main+St%2cSpringfield%2cIL%2c%2c".
                Dim whereurl As String = System.Web.HttpUtility.UrlEncode(txtAddress1.Text + "," + txtCity.Text + "," + ddState.Text + "," + txtZip.Text + "," + txtCountry.Text)
                Dim url As String = "http://maps.google.com/maps?f=q&hl=en&q=" + whereurl + "&ie=UTF8"
                System.Diagnostics.Process.Start(url)
            Else
                MessageBox.Show("There is not enough information to map this location.")
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default

    End Sub 'lnkGetMap_LinkClicked

End Class
