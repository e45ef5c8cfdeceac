' Edits a tree of e-commerce categories on a Windows form. FillTreeView builds the tree from a
' flat list by linking each item to its parent ID, and each node's Name holds its category ID.
' Selecting a node loads that record into the text boxes and a parent dropdown. The dropdown is
' rebuilt from the tree without the selected node's branch. Save inserts when the ID is 0,
' otherwise updates, and then rebuilds the tree. The handlers share objSelectedEcomCategory and
' the suppressGridSelectionHandling flag.
Imports WelviNo
Imports BelreNo

Partial Public Class frmeComCategories
    ''' <summary>
    ''' While True, the dropdown's SelectedIndexChanged handler skips its self-parent check. It
    ''' starts True so that events raised while the form is being set up are ignored.
    ''' </summary>
    Private suppressGridSelectionHandling As Boolean = True

    ''' <summary>
    ''' The record shown in the edit fields. FillEditForm replaces it, while
    ''' ClearSelectedEcomCategory and cmdDelete_Click overwrite its fields in place.
    ''' </summary>
    Private objSelectedEcomCategory As New WC_eCom_Categories()

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' The tree is filled first because ClearSelectedEcomCategory builds the parent
            ' dropdown from the tree's nodes.
            FillTreeView()
            ClearSelectedEcomCategory()
            cmdClose.Focus()
        Catch ex As Exception
            ' Logs the user, database, stack trace, inner exception and form name through IG_Error
            ' before showing the message. The other handlers use the same block.
            Dim objError As New IG_Error()
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Resets the fields and sets the ID to 0, so the next save inserts a new category.
            ClearSelectedEcomCategory()
            txtCode.Focus()
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' A code made only of spaces counts as blank, and the save is abandoned before anything is
        ' written.
        If txtCode.Text.Trim = "" Then
            MessageBox.Show("Category cannot be a blank value!", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCode.Focus()
            Me.Cursor = Cursors.Default
            Return
        End If

        objSelectedEcomCategory.ECOM_Category = txtCode.Text
        objSelectedEcomCategory.ECOM_desc = txtDescr.Text
        ' An ID of 0 in txtID marks a record that has not been saved yet.
        objSelectedEcomCategory.ECOM_CategoryID = CInt(txtID.Text)
        objSelectedEcomCategory.ECOM_ParentCategoryID = CInt(ddParentCategorySelector.SelectedValue)

        Dim objMGR As New WC_eCom_CategoriesManager()
        If objSelectedEcomCategory.ECOM_CategoryID = 0 Then
            objMGR.Insert(objSelectedEcomCategory, Nothing, Nothing)
            ' Shows the ID now on the object, so a second save of the same record goes to Update.
            txtID.Text = CStr(objSelectedEcomCategory.ECOM_CategoryID)
            FillTreeView()
        Else
            objMGR.Update(objSelectedEcomCategory, Nothing, Nothing)
            FillTreeView()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Dim objError As New IG_Error()
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim vbResult As DialogResult = New DialogResult()
        vbResult = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' The tree is rebuilt further down whatever the answer is.
        If vbResult = DialogResult.Yes Then
            Try
                Dim objEcomCat As New IG_eComCategories
                objEcomCat.eComcategoryID = CInt(txtID.Text)
                objEcomCat.DeleteeComCategory()
                MessageBox.Show("Category Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The record is zeroed before FillEditForm runs. If the lookup there finds
                ' nothing, the form shows these blank values instead of the deleted record.
                objSelectedEcomCategory.ECOM_Category = ""
                objSelectedEcomCategory.ECOM_desc = ""
                objSelectedEcomCategory.ECOM_CategoryID = 0
                objSelectedEcomCategory.ECOM_ParentCategoryID = 0
                FillEditForm()

            Catch ex As Exception
                Dim objError As New IG_Error()
                objError.ErrorDate = DateTime.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
                objError.FormName = Me.Name
                objError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        FillTreeView()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tvEcomCategories_SelectRow(sender As Object, e As EventArgs) Handles tvEcomCategories.AfterSelect
        ' Name holds the category ID as text, set in FillTreeView.
        Dim objSelectedCategoryID As Integer = CInt(tvEcomCategories.SelectedNode.Name)
        suppressGridSelectionHandling = True
        ' The flag is raised before rebinding, because changing DataSource fires
        ' SelectedIndexChanged. The selected node's whole branch is left out of the list.
        Dim objEcomCatList As List(Of WC_eCom_Categories) = GetCopyOFCategoriesFromTreeAsList(tvEcomCategories, Function(evalTreeNode) Not evalTreeNode Is tvEcomCategories.SelectedNode)
        ddParentCategorySelector.DataSource = objEcomCatList

        FillEditForm()
        ' Cleared only after FillEditForm sets SelectedValue, so loading the record does not run
        ' the self-parent check.
        suppressGridSelectionHandling = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddParentCategorySelector.SelectedIndexChanged
        Dim newSelectedCategoryText As String = ""
        Dim newSelectedCategoryID As Integer = 0
        ' The check runs only for a user's change to the dropdown while a node is selected.
        ' Example: node ID 5 with parent 5 selected throws.
        If Not suppressGridSelectionHandling Then
            If Not tvEcomCategories.SelectedNode Is Nothing Then
                newSelectedCategoryText = tvEcomCategories.SelectedNode.Text
                newSelectedCategoryID = CInt(tvEcomCategories.SelectedNode.Name)

                Dim newSelectedParentID As Integer = CInt(ddParentCategorySelector.SelectedValue)
                If newSelectedParentID = newSelectedCategoryID Then
                    Throw New Exception("Cannot assign Parent Category to self")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks the selected ID up through the manager. With no node selected, the ID list passed in
    ''' is empty.
    ''' </summary>
    Private Sub FillEditForm()
        Dim objSelectedCategoryIDs As New List(Of Integer)
        If Not tvEcomCategories.SelectedNode Is Nothing Then
            objSelectedCategoryIDs.Add(CInt(tvEcomCategories.SelectedNode.Name))
        End If

        Dim objMGR As New WC_eCom_CategoriesManager()
        Dim objEcomCatList As List(Of WC_eCom_Categories) = objMGR.GeteCom_CategoriesList(objSelectedCategoryIDs)
        ' Only the first item returned is used. If none comes back, objSelectedEcomCategory keeps
        ' its previous value.
        For Each item As WC_eCom_Categories In objEcomCatList
            objSelectedEcomCategory = item
            Exit For
        Next
        txtCode.Text = objSelectedEcomCategory.ECOM_Category
        txtDescr.Text = objSelectedEcomCategory.ECOM_desc
        txtID.Text = CStr(objSelectedEcomCategory.ECOM_CategoryID)
        ' ParentCategoryID 0 selects the "[No Parent]" entry.
        ddParentCategorySelector.SelectedValue = objSelectedEcomCategory.ECOM_ParentCategoryID
    End Sub

    Private Sub FillTreeView()
        tvEcomCategories.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
        tvEcomCategories.FullRowSelect = True
        ' Rebuilds the tree from scratch. Any earlier selection node is no longer part of the
        ' tree.
        tvEcomCategories.Nodes.Clear()
        Dim rowCount As Integer = 0
        Dim parentRowCount As Integer = 0
        Dim ParNode As TreeNode
        Dim objEcomMGR As New WC_eCom_CategoriesManager()
        Dim objList As List(Of WC_eCom_Categories) = objEcomMGR.GeteCom_CategoriesList()
        For Each item As WC_eCom_Categories In objList
            ' Parent ID 0 marks a root. Items whose parent ID matches no listed category are never
            ' reached, and neither are items in a parent cycle, so neither kind is shown.
            If item.ECOM_ParentCategoryID = 0 Then
                Dim node As New TreeNode()
                node.Text = item.ECOM_Category
                node.Name = item.ECOM_CategoryID.ToString
                node.Tag = item
                AddSubNodesToNode(node, item.ECOM_CategoryID, objList)
                tvEcomCategories.Nodes.Add(node)
            End If
        Next
        tvEcomCategories.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
        tvEcomCategories.ExpandAll()
    End Sub

    ''' <summary>
    ''' Recursively attaches every item whose parent is ID. It rescans the full list at each level,
    ''' so the depth of the tree follows the depth of the data.
    ''' </summary>
    Private Sub AddSubNodesToNode(ByRef Node As TreeNode, ID As Integer, List As List(Of WC_eCom_Categories))
        For Each item As WC_eCom_Categories In List
            If item.ECOM_ParentCategoryID = ID Then
                Dim subNode As New TreeNode()
                subNode.Text = item.ECOM_Category
                subNode.Name = item.ECOM_CategoryID.ToString
                subNode.Tag = item
                AddSubNodesToNode(subNode, item.ECOM_CategoryID, List)
                Node.Nodes.Add(subNode)
            End If
        Next
    End Sub

    Private Sub ClearSelectedEcomCategory()
        suppressGridSelectionHandling = True
        ' Same rebinding as tvEcomCategories_SelectRow, with the flag raised so
        ' SelectedIndexChanged is ignored.
        Dim objEcomCatList As List(Of WC_eCom_Categories) = GetCopyOFCategoriesFromTreeAsList(tvEcomCategories, Function(evalTreeNode) Not evalTreeNode Is tvEcomCategories.SelectedNode)
        ddParentCategorySelector.DataSource = objEcomCatList
        suppressGridSelectionHandling = False

        txtID.Text = "0"
        txtCode.Text = ""
        txtDescr.Text = ""
        ' Index 0 is always "[No Parent]" because GetCopyOFCategoriesFromTreeAsList adds it first.
        ddParentCategorySelector.SelectedIndex = 0
        objSelectedEcomCategory.ECOM_Category = txtCode.Text
        objSelectedEcomCategory.ECOM_desc = txtDescr.Text
        ' Copies the blank values into the record, so a later Save sees ID 0 and calls Insert.
        objSelectedEcomCategory.ECOM_CategoryID = CInt(txtID.Text)
        objSelectedEcomCategory.ECOM_ParentCategoryID = CInt(ddParentCategorySelector.SelectedValue)
        ' Deselects the node, so that FillEditForm and the dropdown check see no selection.
        tvEcomCategories.SelectedNode = Nothing
    End Sub

    ''' <summary>
    ''' Reads this form's tree and leaves out the selected node's branch. It returns new objects, so
    ''' the padded names never reach the Tag objects the tree holds.
    ''' </summary>
    Public Function GetCopyOFCategoriesFromTreeAsList(objTreeView As TreeView, Optional FilterEvaluationFunction As Func(Of TreeNode, Boolean) = Nothing) As List(Of WC_eCom_Categories)

        ' The filter rejects the selected node, and TreeNodesInSortOrder then skips its
        ' descendants too. As a result the dropdown offers neither the category itself nor any of
        ' its children.
        Dim objTNs As List(Of TreeNode) = TreeNodesInSortOrder(tvEcomCategories, Function(evalTreeNode) Not evalTreeNode Is tvEcomCategories.SelectedNode)

        Dim objEcomCatList As New List(Of WC_eCom_Categories)

        ' ID 0 here matches the parent ID that FillTreeView treats as a root.
        Dim noParentOption As New WC_eCom_Categories
        noParentOption.ECOM_Category = "[No Parent]"
        noParentOption.ECOM_CategoryID = 0

        objEcomCatList.Add(noParentOption)

        For Each Tn As TreeNode In objTNs
            Dim origEcIn As WC_eCom_Categories = CType(Tn.Tag, WC_eCom_Categories)
            Dim NewEcIn As New WC_eCom_Categories
            ' Indents by three spaces per depth level. A root gets none, and a grandchild (Level
            ' 2) gets six spaces before its name.
            NewEcIn.ECOM_Category = New String(" "c, Tn.Level * 3) & origEcIn.ECOM_Category
            NewEcIn.ECOM_CategoryID = origEcIn.ECOM_CategoryID
            NewEcIn.ECOM_ParentCategoryID = origEcIn.ECOM_ParentCategoryID
            objEcomCatList.Add(NewEcIn)
        Next

        Return objEcomCatList

    End Function

    ''' <summary>
    ''' Depth-first, parent before children, in tree order. A node the filter rejects is dropped
    ''' along with its whole subtree. Example: roots A (child B) and C with B rejected gives [A, C],
    ''' and with A rejected gives [C].
    ''' </summary>
    Public Function TreeNodesInSortOrder(objTreeView As TreeView, Optional FilterEvaluationFunction As Func(Of TreeNode, Boolean) = Nothing) As List(Of TreeNode)
        Dim objReturnList As New List(Of TreeNode)

        For Each TNinner As TreeNode In objTreeView.Nodes
            If IsNothing(FilterEvaluationFunction) OrElse FilterEvaluationFunction(TNinner) Then
                objReturnList.Add(TNinner)
                objReturnList.AddRange(TreeNodesInSortOrder(TNinner, FilterEvaluationFunction))
            End If
        Next

        Return objReturnList
    End Function

    ''' <summary>
    ''' Same walk, starting from one node's children. The TreeView overload calls it for each root
    ''' it keeps.
    ''' </summary>
    Public Function TreeNodesInSortOrder(objTreeNode As TreeNode, Optional FilterEvaluationFunction As Func(Of TreeNode, Boolean) = Nothing) As List(Of TreeNode)
        Dim objReturnList As New List(Of TreeNode)

        For Each TNinner As TreeNode In objTreeNode.Nodes
            If IsNothing(FilterEvaluationFunction) OrElse FilterEvaluationFunction(TNinner) Then
                objReturnList.Add(TNinner)
                objReturnList.AddRange(TreeNodesInSortOrder(TNinner, FilterEvaluationFunction))
            End If
        Next

        Return objReturnList
    End Function
End Class
