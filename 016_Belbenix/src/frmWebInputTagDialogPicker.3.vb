' Code-behind for a dialog that collects settings for one web input control. On Load, GetSetUp
' adds the column layouts to the form's lookup DataTables, fills each table with a "None" row
' followed by database rows, and binds the tables to the combo boxes. It then enables the panels
' for the control type held in mobj_WebInputControlType. Items for drop-down and radio-button
' lists are added to or cleared from dsItems.Tables(0) through the two item buttons. Setup helpers
' rethrow their errors to the Load handler, which records an IG_Error and shows the message, and
' mbol_IntialLoadComplete becomes True only after every setup step has succeeded.
Imports BelreNo

Partial Public Class frmWebInputTagDialogPicker
    Inherits WC_WindowsForm

#Region "Controls"
#End Region

#Region "Variables"
#End Region


#Region "Properties"
    ''' <summary>
    ''' EnableProperties reads this value once, during Load. It therefore has to be assigned before
    ''' the form is shown, because the setter only stores the value and does not re-enable any
    ''' panels.
    ''' </summary>
    Public Property WebInputControlType() As WebInputControlTypeEnum
        Get
            Return mobj_WebInputControlType
        End Get
        Set(ByVal value As WebInputControlTypeEnum)
            mobj_WebInputControlType = value
        End Set
    End Property
    ''' <summary>
    ''' Like the two string properties after it, this passes straight through to its backing field
    ''' with no validation or trimming.
    ''' </summary>
    Public Property WebInputHTMLTag() As String
        Get
            Return mstr_WebInputHTMLTag
        End Get
        Set(ByVal value As String)
            mstr_WebInputHTMLTag = value
        End Set
    End Property
    Public Property WebInputControlID() As String
        Get
            Return mstr_WebInputControlID
        End Get
        Set(ByVal value As String)
            mstr_WebInputControlID = value
        End Set
    End Property
    Public Property WebInputControlTagIdentifier() As String
        Get
            Return mstr_WebInputControlTagIdentifier
        End Get
        Set(ByVal value As String)
            mstr_WebInputControlTagIdentifier = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' This is the single catch point for setup failures, because GetSetUp and every helper it
    ''' calls rethrow. On a failure the error is logged with the user name, catalog name, stack
    ''' trace and message, then shown to the user. The form still opens, with whatever controls were
    ''' filled before the failure.
    ''' </summary>
    Private Sub frmWebInputTagDialogPicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetSetUp()
        Catch ex As Exception
            Dim objErr As New IG_Error
            objErr.ErrorDate = DateTime.Now.ToString
            objErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objErr.StackTrace = ex.StackTrace
            objErr.ErrorMessage = ex.Message
            ' InnerException is assigned only when one exists. Otherwise the IG_Error field keeps
            ' its default.
            If ex.InnerException IsNot Nothing Then objErr.InnerException = ex.InnerException.ToString
            objErr.FormName = Me.Name
            objErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Activated fires every time the dialog regains focus, not only the first time, so focus
    ''' returns to txtQuestion after each switch back to the form.
    ''' </summary>
    Private Sub frmWebInputTagDialogPicker_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.txtQuestion.Focus()
    End Sub

    ''' <summary>
    ''' The order matters. BuildDataTables must run before the Get* helpers because they add rows by
    ''' column name. GetValidProfileFields must run before ddProfileFieldName is set to index 0,
    ''' since it supplies the "None" item. The other indicator combo boxes need at least one item
    ''' already, or setting SelectedIndex = 0 throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim objFS As New FormSetUp
            objFS.ApplyDefaults(Me)
            Me.BuildDataTables()
            Me.GetRevenueItems()
            Me.GetPaymentTypes()
            Me.GetAffilliations()
            Me.GetCategories()
            Me.GetValidProfileFields()
            Me.GetRelationTypes()
            Me.EnableProperties(mobj_WebInputControlType)
            Me.ddProfileFieldName.SelectedIndex = 0
            Me.ddProfileIndicator.SelectedIndex = 0
            Me.ddProfileIndicatorBilling.SelectedIndex = 0
            Me.ddProfileIndicatorMember.SelectedIndex = 0
            Me.ddDDRDOAffCodeProfileIndicator.SelectedIndex = 0
            Me.ddDDRDOCategoryProfileIndicator.SelectedIndex = 0
            Me.ddDDRDOSubCategoryProfileIndicator.SelectedIndex = 0
            mbol_IntialLoadComplete = True 'Once this point is reached set the boolean true to allow the Index Changed event of the dropdown list to fire
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Validation happens before anything is stored. A comma in the description, or price text that
    ''' cannot convert to Double (for example "abc"), throws, and the catch logs and shows the error
    ''' without adding a row. A price of "12.50" is stored as 12.5. Choosing the placeholder rows
    ''' stores 0 for the revenue item, category, subcategory and payment type, but the string "None"
    ''' for AffCode, because that combo's value column is AffCode itself.
    ''' </summary>
    Private Sub cmdItemsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemsAdd.Click
        Try
            If txtDDRDOItemDescr.Text.Contains(",") = True Then Throw New Exception("Items cannot contain commas.")
            Me.AddDropDownRadioButtonItem(txtDDRDOItemDescr.Text.Trim, CType(ddDDRDORevenueItem.SelectedValue, Integer), CType(txtDDRDOItemPrice.Text, Double), ddDDRDOAffCode.SelectedValue.ToString, CType(ddDDRDOCategory.SelectedValue, Integer), CType(ddDDRDOSubCategory.SelectedValue, Integer), CType(ddDDRDOPaymentType.SelectedValue, Integer))
            ' The entry fields are reset only after a successful add. When an exception occurs
            ' these lines are skipped, so the user's input stays in place for correction.
            txtDDRDOItemDescr.Text = ""
            txtDDRDOItemPrice.Text = "0.00"
            txtDDRDOItemDescr.Focus()
        Catch ex As Exception
            Dim objErr As New IG_Error
            objErr.ErrorDate = DateTime.Now.ToString
            objErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objErr.StackTrace = ex.StackTrace
            objErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objErr.InnerException = ex.InnerException.ToString
            objErr.FormName = Me.Name
            objErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every item row entered so far and resets the entry fields. The lookup combo boxes
    ''' keep their current selections.
    ''' </summary>
    Private Sub cmdItemsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemsClear.Click
        Try
            Me.ClearDropDownRadioButtonItems()
            txtDDRDOItemDescr.Text = ""
            txtDDRDOItemPrice.Text = "0.00"
            txtDDRDOItemDescr.Focus()
        Catch ex As Exception
            Dim objErr As New IG_Error
            objErr.ErrorDate = DateTime.Now.ToString
            objErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objErr.StackTrace = ex.StackTrace
            objErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objErr.InnerException = ex.InnerException.ToString
            objErr.FormName = Me.Name
            objErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds two columns, a display column and a value column, to each lookup table. This must run
    ''' only once per form instance, because adding a second column with the same name to the same
    ''' table throws DuplicateNameException.
    ''' </summary>
    Private Sub BuildDataTables()
        Try

            Dim AffCode As New DataColumn() 'Affiliations
            With AffCode
                .DataType = GetType(String)
                .ColumnName = "AffCode"
            End With
            Dim AffDescr As New DataColumn()
            With AffDescr
                .DataType = GetType(String)
                .ColumnName = "Descr"
            End With
            mobj_AffCode.Columns.Add(AffCode)
            mobj_AffCode.Columns.Add(AffDescr)

            Dim objColName As New DataColumn()
            With objColName
                .DataType = GetType(String)
                .ColumnName = "ItemName"
            End With
            Dim objColNum As New DataColumn()
            With objColNum
                .DataType = GetType(Integer)
                .ColumnName = "ItemNum"
            End With
            ' The A and B tables are kept separate so each combo box gets its own binding
            ' position. Two combo boxes bound to one DataTable on the same form would share a
            ' single selection.
            mobj_RevenueItemsA.Columns.Add(objColName)
            mobj_RevenueItemsA.Columns.Add(objColNum)

            Dim objColName_B As New DataColumn() 'For the checkbox only
            With objColName_B
                .DataType = GetType(String)
                .ColumnName = "ItemName"
            End With
            Dim objColNum_B As New DataColumn()
            With objColNum_B
                .DataType = GetType(Integer)
                .ColumnName = "ItemNum"
            End With
            mobj_RevenueItemsB.Columns.Add(objColName_B)
            mobj_RevenueItemsB.Columns.Add(objColNum_B)

            Dim obj_PaymentTypeCol As New DataColumn() 'For the dropdownradiobutton
            With obj_PaymentTypeCol
                .DataType = GetType(String)
                .ColumnName = "PaymentType"
            End With
            Dim obj_PaymentTypeID As New DataColumn()
            With obj_PaymentTypeID
                .DataType = GetType(Integer)
                .ColumnName = "PaymentTypeID"
            End With
            mobj_PaymentTypesA.Columns.Add(obj_PaymentTypeCol)
            mobj_PaymentTypesA.Columns.Add(obj_PaymentTypeID)

            Dim obj_PaymentTypeCol_B As New DataColumn() 'For the checkbox
            With obj_PaymentTypeCol_B
                .DataType = GetType(String)
                .ColumnName = "PaymentType"
            End With
            Dim obj_PaymentTypeID_B As New DataColumn()
            With obj_PaymentTypeID_B
                .DataType = GetType(Integer)
                .ColumnName = "PaymentTypeID"
            End With
            mobj_PaymentTypesB.Columns.Add(obj_PaymentTypeCol_B)
            mobj_PaymentTypesB.Columns.Add(obj_PaymentTypeID_B)

            Dim obj_Category As New DataColumn
            With obj_Category
                .DataType = GetType(String)
                .ColumnName = "Category"
            End With
            Dim obj_CategoryID As New DataColumn
            With obj_CategoryID
                .DataType = GetType(Integer)
                .ColumnName = "CategoryID"
            End With
            mobj_ListingCategory.Columns.Add(obj_Category)
            mobj_ListingCategory.Columns.Add(obj_CategoryID)

            Dim obj_SubCategory As New DataColumn
            With obj_SubCategory
                .DataType = GetType(String)
                .ColumnName = "SubCategory"
            End With
            Dim obj_SubCategoryID As New DataColumn
            With obj_SubCategoryID
                .DataType = GetType(Integer)
                .ColumnName = "SubCategoryID"
            End With
            mobj_ListingSubCategory.Columns.Add(obj_SubCategory)
            mobj_ListingSubCategory.Columns.Add(obj_SubCategoryID)

            Dim obj_RelationType As New DataColumn
            With obj_RelationType
                .DataType = GetType(String)
                .ColumnName = "RelationType"
            End With
            ' This column is typed String, so the 0 that GetRelationTypes writes for the
            ' placeholder row is stored as "0".
            Dim obj_RelationTypeID As New DataColumn
            With obj_RelationTypeID
                .DataType = GetType(String)
                .ColumnName = "RelationTypeID"
            End With
            mobj_RelationType.Columns.Add(obj_RelationType)
            mobj_RelationType.Columns.Add(obj_RelationTypeID)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The "None" row with ItemNum 0 is added before Fill, so it stays first. Fill appends the
    ''' database rows, sorted by name, after it. Only active revenue items are loaded, and the same
    ''' query runs twice to fill the A and B tables.
    ''' </summary>
    Private Sub GetRevenueItems()
        Try
            Dim objData As New IG_Data("")
            Dim objRow As DataRow = mobj_RevenueItemsA.NewRow
            objRow.Item("ItemName") = "None"
            objRow.Item("ItemNum") = 0
            mobj_RevenueItemsA.Rows.Add(objRow)

            Dim objRow_B As DataRow = mobj_RevenueItemsB.NewRow
            objRow_B.Item("ItemName") = "None"
            objRow_B.Item("ItemNum") = 0
            mobj_RevenueItemsB.Rows.Add(objRow_B)

            Dim strSQL As String = "Select ItemName, ItemNum From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_RevenueItemsA)
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_RevenueItemsB)
            objData.Dispose()
            ' The placeholder row was added just above, so this count is at least 1 and the
            ' binding block always runs.
            If mobj_RevenueItemsA.Rows.Count > 0 Then
                Me.ddDDRDORevenueItem.DataSource = mobj_RevenueItemsA
                Me.ddDDRDORevenueItem.DisplayMember = "ItemName"
                Me.ddDDRDORevenueItem.ValueMember = "ItemNum"
                Me.ddDDRDORevenueItem.SelectedIndex = 0
            End If
            If mobj_RevenueItemsB.Rows.Count > 0 Then
                Me.ddCHKRevenueItem.DataSource = mobj_RevenueItemsB
                Me.ddCHKRevenueItem.DisplayMember = "ItemName"
                Me.ddCHKRevenueItem.ValueMember = "ItemNum"
                Me.ddCHKRevenueItem.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same placeholder-then-Fill pattern as revenue items. Unlike that query, it
    ''' does not filter on an inactive flag, so every payment type row is loaded into both tables.
    ''' </summary>
    Private Sub GetPaymentTypes()
        Try
            Dim obj_Data As New IG_Data("")
            Dim objRow As DataRow = mobj_PaymentTypesA.NewRow
            objRow.Item("PaymentType") = "None"
            objRow.Item("PaymentTypeID") = 0
            mobj_PaymentTypesA.Rows.Add(objRow)

            Dim objRow_B As DataRow = mobj_PaymentTypesB.NewRow
            objRow_B.Item("PaymentType") = "None"
            objRow_B.Item("PaymentTypeID") = 0
            mobj_PaymentTypesB.Rows.Add(objRow_B)


            Dim strSQL = "Select PaymentType, PaymentTypeID From PaymentTypes Order By PaymentType ASC"
            obj_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_PaymentTypesA)
            obj_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_PaymentTypesB)
            obj_Data.Dispose()
            If mobj_PaymentTypesA.Rows.Count > 0 Then
                Me.ddDDRDOPaymentType.DataSource = mobj_PaymentTypesA
                Me.ddDDRDOPaymentType.DisplayMember = "PaymentType"
                Me.ddDDRDOPaymentType.ValueMember = "PaymentTypeID"
                Me.ddDDRDOPaymentType.SelectedIndex = 0
            End If
            If mobj_PaymentTypesB.Rows.Count > 0 Then
                Me.ddCHKPaymentType.DataSource = mobj_PaymentTypesB
                Me.ddCHKPaymentType.DisplayMember = "PaymentType"
                Me.ddCHKPaymentType.ValueMember = "PaymentTypeID"
                Me.ddCHKPaymentType.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' After binding, the selected category is the "None" row, whose value is 0.
    ''' GetSubCategories(0) therefore loads the "None" subcategory plus any subcategories stored
    ''' with CategoryID 0.
    ''' </summary>
    Private Sub GetCategories()
        Try
            Dim obj_Data As New IG_Data("")
            Dim objRow As DataRow = mobj_ListingCategory.NewRow
            objRow.Item("Category") = "None"
            objRow.Item("CategoryID") = 0
            mobj_ListingCategory.Rows.Add(objRow)

            Dim strSQL = "Select Category, CategoryID From ListingCategory Order By Category ASC"
            obj_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_ListingCategory)
            If mobj_ListingCategory.Rows.Count > 0 Then
                Me.ddDDRDOCategory.DataSource = mobj_ListingCategory
                Me.ddDDRDOCategory.DisplayMember = "Category"
                Me.ddDDRDOCategory.ValueMember = "CategoryID"
                Me.ddDDRDOCategory.SelectedIndex = 0
                Me.GetSubCategories(CType(Me.ddDDRDOCategory.SelectedValue, Integer))
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The rows are cleared first so that repeated calls replace the list instead of adding to it.
    ''' CategoryID is an Integer, so the concatenated SQL contains only digits. For example, 7
    ''' produces "... Where CategoryID = 7 Order By SubCategory ASC".
    ''' </summary>
    Private Sub GetSubCategories(ByVal CategoryID As Integer)
        Try
            mobj_ListingSubCategory.Rows.Clear()
            Dim obj_Data As New IG_Data("")
            Dim objRow As DataRow = mobj_ListingSubCategory.NewRow
            objRow.Item("SubCategory") = "None"
            objRow.Item("SubCategoryID") = 0
            mobj_ListingSubCategory.Rows.Add(objRow)

            Dim strSQL = "Select SubCategory, SubCategoryID From ListingSubCategory Where CategoryID = " & CategoryID.ToString & " Order By SubCategory ASC"
            obj_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_ListingSubCategory)
            ' The table is rebound and the selection reset to "None" on every call, so any earlier
            ' subcategory choice is discarded.
            If mobj_ListingSubCategory.Rows.Count > 0 Then
                Me.ddDDRDOSubCategory.DataSource = mobj_ListingSubCategory
                Me.ddDDRDOSubCategory.DisplayMember = "SubCategory"
                Me.ddDDRDOSubCategory.ValueMember = "SubCategoryID"
                Me.ddDDRDOSubCategory.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The placeholder has AffCode "None" and an empty description. Because both DisplayMember and
    ''' ValueMember are AffCode, the placeholder's selected value is the string "None", not 0 or an
    ''' empty string.
    ''' </summary>
    Private Sub GetAffilliations()
        Try
            Dim obj_Data As New IG_Data("")
            Dim objRow As DataRow = mobj_AffCode.NewRow
            objRow.Item("AffCode") = "None"
            objRow.Item("Descr") = ""
            mobj_AffCode.Rows.Add(objRow)
            obj_Data.GetDataAdapter("Select AffCode, Descr From Affiliation Order By AffCode ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_AffCode)
            If mobj_AffCode.Rows.Count > 0 Then
                Me.ddDDRDOAffCode.DataSource = mobj_AffCode
                Me.ddDDRDOAffCode.DisplayMember = "AffCode"
                Me.ddDDRDOAffCode.ValueMember = "AffCode"
                Me.ddDDRDOAffCode.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the other lookups. The placeholder's RelationTypeID reads
    ''' back as the string "0" because of the column type.
    ''' </summary>
    Private Sub GetRelationTypes()
        Try
            Dim obj_Data As New IG_Data("")
            Dim objRow As DataRow = mobj_RelationType.NewRow
            objRow.Item("RelationType") = "None"
            objRow.Item("RelationTypeID") = 0
            mobj_RelationType.Rows.Add(objRow)
            obj_Data.GetDataAdapter("Select RelationType, RelationTypeID from RelationType Order By RelationType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(mobj_RelationType)
            If mobj_RelationType.Rows.Count > 0 Then
                Me.ddRelationType.DataSource = mobj_RelationType
                Me.ddRelationType.DisplayMember = "RelationType"
                Me.ddRelationType.ValueMember = "RelationTypeID"
                Me.ddRelationType.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The target table must already contain these seven column names; a missing name throws
    ''' ArgumentException. The method does not check for duplicates, so adding the same description
    ''' twice creates two rows.
    ''' </summary>
    Private Sub AddDropDownRadioButtonItem(ByVal Descr As String, ByVal RevenueItemNumber As Integer, ByVal Price As Double, ByVal AffCode As String, ByVal CategoryID As Integer, ByVal SubCategoryID As Integer, ByVal PaymentTypeID As Integer)
        Try
            Dim objRow As DataRow = Me.dsItems.Tables(0).NewRow
            objRow.Item("Descr") = Descr
            objRow.Item("RevenueItemNumber") = RevenueItemNumber
            objRow.Item("RevenueItemPrice") = Price
            objRow.Item("AffCode") = AffCode
            objRow.Item("CategoryID") = CategoryID
            objRow.Item("SubCategoryID") = SubCategoryID
            objRow.Item("PaymentTypeID") = PaymentTypeID
            Me.dsItems.Tables(0).Rows.Add(objRow)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Only the rows are removed. The table's columns and any bindings to dsItems stay in place.
    ''' </summary>
    Private Sub ClearDropDownRadioButtonItems()
        Try
            Me.dsItems.Tables(0).Rows.Clear()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Items are added directly rather than data-bound, with "None" first at index 0, which
    ''' GetSetUp then selects. The list is not cleared beforehand, so a second call would duplicate
    ''' every entry.
    ''' </summary>
    Private Sub GetValidProfileFields()
        Try
            Dim obj_WebInput As New IG_WebInput
            Dim strItem As String

            Me.ddProfileFieldName.Items.Add("None")
            ' The IG_WebInput call supplies the field names, and each one is appended in the order
            ' it returns them.
            For Each strItem In obj_WebInput.GetValidProfileFieldNames()
                Me.ddProfileFieldName.Items.Add(strItem)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each case sets all five group boxes and all five radio buttons, so only the matching pair is
    ''' on. The selected tab is 0 for TextBox, 1 for DropDownList and RadioButtonList, 2 for
    ''' CheckBox and 3 for SubmitButton. A value not listed here leaves everything except
    ''' TabControl1 unchanged.
    ''' </summary>
    Private Sub EnableProperties(ByVal WebInputControlType As WebInputControlTypeEnum)
        Me.TabControl1.Enabled = True
        Select Case WebInputControlType
            Case WebInputControlTypeEnum.TextBox
                Me.grpGeneral.Enabled = True
                Me.grpTextBox.Enabled = True
                Me.grpDropDownList.Enabled = False
                Me.grpSubmitButton.Enabled = False
                Me.grpCheckbox.Enabled = False
                Me.TabControl1.SelectedIndex = 0
                Me.rdoTextBox.Checked = True
                Me.rdoCheckBox.Checked = False
                Me.rdoDropDownList.Checked = False
                Me.rdoRadioButtonList.Checked = False
                Me.rdoSubmitButton.Checked = False
            Case WebInputControlTypeEnum.CheckBox
                Me.grpGeneral.Enabled = True
                Me.grpTextBox.Enabled = False
                Me.grpDropDownList.Enabled = False
                Me.grpSubmitButton.Enabled = False
                Me.grpCheckbox.Enabled = True
                Me.TabControl1.SelectedIndex = 2
                Me.rdoTextBox.Checked = False
                Me.rdoCheckBox.Checked = True
                Me.rdoDropDownList.Checked = False
                Me.rdoRadioButtonList.Checked = False
                Me.rdoSubmitButton.Checked = False
            Case WebInputControlTypeEnum.DropDownList
                Me.grpGeneral.Enabled = True
                Me.grpTextBox.Enabled = False
                Me.grpDropDownList.Enabled = True
                Me.grpSubmitButton.Enabled = False
                Me.grpCheckbox.Enabled = False
                Me.TabControl1.SelectedIndex = 1
                Me.rdoTextBox.Checked = False
                Me.rdoCheckBox.Checked = False
                Me.rdoDropDownList.Checked = True
                Me.rdoRadioButtonList.Checked = False
                Me.rdoSubmitButton.Checked = False
                ' txtDefaultItem and chkStateDropDown are set only in the two list cases. The
                ' other cases leave them in whatever state the designer or an earlier call left
                ' them.
                Me.txtDefaultItem.Enabled = True
                Me.chkStateDropDown.Enabled = True
            ' RadioButtonList shares the drop-down group and tab with DropDownList, but it turns
            ' off the default item box and the state drop-down option.
            Case WebInputControlTypeEnum.RadioButtonList
                Me.grpGeneral.Enabled = True
                Me.grpTextBox.Enabled = False
                Me.grpDropDownList.Enabled = True
                Me.grpSubmitButton.Enabled = False
                Me.grpCheckbox.Enabled = False
                Me.TabControl1.SelectedIndex = 1
                Me.rdoTextBox.Checked = False
                Me.rdoCheckBox.Checked = False
                Me.rdoDropDownList.Checked = False
                Me.rdoRadioButtonList.Checked = True
                Me.rdoSubmitButton.Checked = False
                Me.txtDefaultItem.Enabled = False
                Me.chkStateDropDown.Enabled = False
            ' SubmitButton is the only case that also disables grpGeneral, leaving just the submit
            ' button group active.
            Case WebInputControlTypeEnum.SubmitButton
                Me.grpGeneral.Enabled = False
                Me.grpTextBox.Enabled = False
                Me.grpDropDownList.Enabled = False
                Me.grpSubmitButton.Enabled = True
                Me.grpCheckbox.Enabled = False
                Me.TabControl1.SelectedIndex = 3
                Me.rdoTextBox.Checked = False
                Me.rdoCheckBox.Checked = False
                Me.rdoDropDownList.Checked = False
                Me.rdoRadioButtonList.Checked = False
                Me.rdoSubmitButton.Checked = True
        End Select
    End Sub


#End Region


End Class
