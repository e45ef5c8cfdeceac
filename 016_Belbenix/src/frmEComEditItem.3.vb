' Edits one e-commerce item. Load routines fill the form's datasets, grids and drop-downs from SQL
' queries and manager classes. cmdSave_Click copies the controls into an IG_eComItems object and
' inserts or updates it. Only after that does it rewrite the item's affiliation codes, custom
' field values and category links, each keyed by objEComItems.ItemID as read after the write. Load
' routines and add buttons both feed dsAffCodes and dsCategories through AddAffCodeToList and
' AddCategory. Option menus open child dialogs only for a saved item, identified by
' mint_ECOM_ItemID, and then refresh through GetItemOptions.
Imports System.Data.SqlClient
Imports WelviNo
Imports BelreNo
Partial Public Class frmEComEditItem
	Inherits WC_WindowsForm


#Region "Methods"

    ''' <summary>
    ''' Refreshes option types first and then options. Options are queried only when the item has at
    ''' least one option type. With no types, the options grid is just disabled and no option query
    ''' runs.
    ''' </summary>
    Private Sub GetItemOptions(ByVal ItemID As Integer)
        Try

            ' An item that has not been saved has no ID above zero, so nothing is queried and both
            ' datasets keep their current rows.
            If ItemID > 0 Then
                Dim ADO As New IG_Data("")
                dsOptionTypes.Clear()
                ' The left outer join keeps option types that have no matching eCom_OptionType
                ' row. ISNULL turns the missing type name into an empty string instead of DBNull.
                ' Rows sort by SortOrder, then by Title.
                ADO.GetDataAdapter("Select eCom_ItemOptionTypes.*, ISNULL(OptionType, '') as OptionType from eCom_ItemOptionTypes Left outer Join eCom_OptionType On eCom_ItemOptionTypes.OptionTypeID = eCom_OptionType.OptiontypeID Where eCom_ItemOptionTypes.ItemID = " + ItemID.ToString + " Order By eCom_ItemOptionTypes.SortOrder, eCom_ItemOptionTypes.Title ASC ", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsOptionTypes.Tables(0))
                If dsOptionTypes.Tables(0).Rows.Count > 0 Then
                    dgItemOptions.Enabled = True
                    DsECommerceItemOptionsDisplay1.Clear()
                    ' The inner join drops options whose option type row is absent. Ordering by
                    ' the type title first groups options under their type, and SortOrder orders
                    ' them within it.
                    ADO.GetDataAdapter("Select eCom_ItemOptions.*, ISNULL(eCom_ItemOptionTypes.Title, '') as OptionTypeDisplayTitle, ISNULL(OptionType, '') as OptionType from eCom_ItemOptions Inner Join eCom_ItemOptionTypes On eCom_ItemOptions.ItemOptionTypeID = eCom_ItemOptionTypes.ItemOptiontypeID Left outer Join eCom_OptionType On eCom_ItemOptionTypes.OptiontypeID = eCom_OptionType.OptionTypeID Where eCom_ItemOptions.ItemID = " + ItemID.ToString + " Order By ISNULL(eCom_ItemOptionTypes.Title, ''), eCom_ItemOptions.SortOrder ASC ", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsECommerceItemOptionsDisplay1.Tables(0))
                    ADO.Dispose()
                Else
                    dgItemOptions.Enabled = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Reloads dsItemShippingTypes for one item. Unmatched shipping types get an empty name, and an
    ''' empty string sorts first, so types "Ground", NULL and "Air" come back as "", "Air",
    ''' "Ground".
    ''' </summary>
    Private Sub GetItemShippingTypes(ByVal ItemID As Integer)
        Try
            If ItemID > 0 Then
                Dim objADO As New IG_Data("")
                Dim strSQL As String
                dsItemShippingTypes.Clear()
                strSQL = "Select eCom_ItemShippingTypes.*, ISNULL(ShippingType, '') as ShippingType From eCom_ItemShippingTypes " & _
                         "Left Outer Join eCom_ShippingType On eCom_ItemShippingTypes.ShippingTypeID = eCom_ShippingType.ShippingTypeID Where eCom_ItemShippingTypes.ItemID = " & ItemID.ToString & " Order By ISNULL(ShippingType, '')"
                objADO.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsItemShippingTypes.Tables(0))
                objADO.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Shows the item's inventory with two decimals, so 12 is displayed as "12.00". For an ID of
    ''' zero or less, the text box keeps whatever it held.
    ''' </summary>
    Private Sub GetItemInventory(ByVal ItemID As Integer)
        Try
            If ItemID > 0 Then
                Dim objInventory As New IG_eCom_ItemInventory
                Me.txtItemsAvailable.Text = Format(objInventory.GetItemInventory(ItemID), "0.00")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The grid rows are cleared before the ID check, so a new item shows an empty custom field
    ''' list. Each returned value becomes one row. The ItemTypeCustomFieldID column is what
    ''' cmdSave_Click reads back to save that value.
    ''' </summary>
    Private Sub GetItemCustomFieldValues(ByVal ItemID As Integer, ByVal ItemTypeID As Integer)
        Try
            Dim dr As System.Data.DataRow
            Me.dsCustomFields.Tables(0).Rows.Clear()
            If ItemID > 0 Then
                Dim objCustomFields As New BelreNo.WC_eCom_ItemTypeCustomFieldItemValueManager
                Dim Customfields As List(Of WC_eCom_ItemTypeCustomFieldItemValue)
                Customfields = objCustomFields.GeteCom_ItemTypeCustomFieldItemValuesForItemIDAndItemTypeID(ItemID, ItemTypeID, WC_eCom_ItemTypeCustomFieldManager.FieldDisplayFilter.All)
                For Each v As WC_eCom_ItemTypeCustomFieldItemValue In Customfields
                    dr = Me.dsCustomFields.Tables(0).NewRow
                    dr.Item("Name") = v.CustomFieldName
                    dr.Item("Value") = v.Value
                    dr.Item("ItemTypeCustomFieldID") = v.ItemTypeCustomFieldID
                    dsCustomFields.Tables(0).Rows.Add(dr)
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub GetItemCategories(ByVal ItemID As Integer)
        Try
            ' Any nonzero ID is queried. Rows are appended without clearing dsCategories first.
            If ItemID <> 0 Then

                Dim objCategoryItemValueManager As New BelreNo.WC_eCom_ItemCategoryManager
                Dim values As List(Of WC_eCom_Categories)
                values = objCategoryItemValueManager.GeteCom_Categories(ItemID)
                For Each v In values
                    ' Null entries and category IDs of zero or less are skipped.
                    If v IsNot Nothing AndAlso v.ECOM_CategoryID > 0 Then
                        AddCategory(v)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Appends one category row. Column 0 holds the breadcrumb with the ID in parentheses, so
    ''' category 42 under "Books &gt; Fiction" shows as "Books &gt; Fiction (42)". Column 1 holds
    ''' the ID itself. A Nothing category, such as an empty selection, is ignored.
    ''' </summary>
    Private Sub AddCategory(ByVal Category As WC_eCom_Categories)
        If Category IsNot Nothing Then
            Dim dr As System.Data.DataRow
            dr = dsCategories.Tables(0).NewRow
            dr.Item(0) = BreadcrumbCategory(Category) & " (" & Category.ECOM_CategoryID & ")"
            dr.Item(1) = Category.ECOM_CategoryID
            dsCategories.Tables(0).Rows.Add(dr)
        End If
    End Sub
    ''' <summary>
    ''' A null list is ignored. The query drops null entries and blank codes, and AddAffCodeToList
    ''' also drops codes already listed.
    ''' </summary>
    Private Sub GetItemAffCodes(ByVal ItemId As Integer)
        Dim objAffcodesManager As New BelreNo.WC_eCom_ItemAffCodesManager
        Dim affcodes As List(Of WC_eCom_ItemAffCodes)
        affcodes = objAffcodesManager.GeteCom_ItemAffCodesForEcomItem(ItemId)
        If affcodes IsNot Nothing Then
            For Each affcode As WC_eCom_ItemAffCodes In (From x In affcodes Where x IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(x.AffCode))
                AddAffCodeToList(affcode.AffCode)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Builds the item type list with a "None" row of ID 0 first. Fill appends the database rows
    ''' after it, so "None" stays at index 0. SelectedIndex = 0 therefore selects it, and saving
    ''' with "None" stores item type 0.
    ''' </summary>
    Private Sub LoadeCommItemTypes()
        Try
            Dim objADO As New IG_Data("")
            Dim dt As New DataTable
            Dim dtr As DataRow
            ' The column names match the SELECT so that Fill maps the query's columns into these
            ' two columns instead of adding new ones.
            Dim dc1 As New DataColumn("ECOM_ItemType", GetType(System.String))
            Dim dc2 As New DataColumn("ECOM_ItemTypeID", GetType(System.Int32))
            dt.Columns.Add(dc1)
            dt.Columns.Add(dc2)
            dtr = dt.NewRow
            dtr.Item("ECOM_ItemType") = "None"
            dtr.Item("ECOM_ItemTypeID") = 0
            dt.Rows.Add(dtr)

            objADO.GetDataAdapter("Select ECOM_ItemType, ECOM_ItemTypeID From ECOM_ItemType Order BY ECOM_ItemType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            ddItemtype.DataSource = dt
            ddItemtype.DisplayMember = "ECOM_ItemType"
            ddItemtype.ValueMember = "ECOM_ItemTypeID"
            ddItemtype.SelectedIndex = 0
            objADO.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Keys are breadcrumb plus ID, so the SortedDictionary orders categories alphabetically by
    ''' breadcrumb. The ID suffix keeps two categories with the same breadcrumb text from colliding,
    ''' because Add throws on a duplicate key. A null or empty list leaves the combo unbound.
    ''' </summary>
    Private Sub LoadeCommItemCategories()
        Try
            Dim categoryManager As New BelreNo.WC_eCom_CategoriesManager

            Dim cats As List(Of WC_eCom_Categories)
            cats = categoryManager.GeteCom_CategoriesList()
            Dim dict As New SortedDictionary(Of String, WC_eCom_Categories)
            If cats IsNot Nothing AndAlso cats.Any Then
                For Each c As WC_eCom_Categories In cats
                    dict.Add(BreadcrumbCategory(c) & " (" & c.ECOM_CategoryID & ")", c)
                Next

                ' The BindingSource lists the dictionary's KeyValuePair entries in key order. Key
                ' is shown, and Value, the category object itself, becomes SelectedValue for
                ' cmdAddCategory_Click.
                Dim bs As New BindingSource(dict, vbNullString)
                ddCategories.DataSource = bs
                ddCategories.DisplayMember = "Key"
                ddCategories.ValueMember = "Value"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Binds the non-tax and tax revenue combos, showing ItemName and storing ItemNum. Each starts
    ''' on its first entry. cmdSave_Click refuses to save while either combo has no selected row.
    ''' </summary>
    Private Sub LoadRevenueItems()
        Try
            Dim objRevenueItem As New IG_RevenueItem
            ddRevenueItem.DataSource = objRevenueItem.GetActiveNonTaxRevenueItems(True, 0)
            ddRevenueItem.DisplayMember = "ItemName"
            ddRevenueItem.ValueMember = "ItemNum"
            ddRevenueItem.SelectedIndex = 0

            ddSalesTaxRevenueItem.DataSource = objRevenueItem.GetActiveTaxRevenueItems(True, 0)
            ddSalesTaxRevenueItem.DisplayMember = "ItemName"
            ddSalesTaxRevenueItem.ValueMember = "ItemNum"
            ddSalesTaxRevenueItem.SelectedIndex = 0
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Adds each affiliation code as a plain string, so cmdAdd_Click can pass SelectedItem.ToString
    ''' straight to AddAffCodeToList. GetString(0) needs a non-null value in every row.
    ''' </summary>
    Private Sub LoadAffCodes()
        Try
            Dim objADO As New IG_Data("")
            objADO.OpenDataReader("Select AffCode From Affiliation Order By AffCode ASC")
            Do While objADO.DataReader.Read
                ddAffCodes.Items.Add(objADO.DataReader.GetString(0))
            Loop
            objADO.CloseDataReader()
            objADO.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Both revenue combos are checked before the wait cursor is set, so an invalid form exits
    ''' without a cursor change. After the confirmation, answering No skips all writes and just
    ''' restores the cursor.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim selectedRow As DataRowView = ddRevenueItem.SelectedItem
        If selectedRow Is Nothing Then
            MessageBox.Show(Me, "Please select a revenue item for this item.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim TaxRow As DataRowView = ddSalesTaxRevenueItem.SelectedItem
        If TaxRow Is Nothing Then
            MessageBox.Show(Me, "Please select a sales tax revenue item for this item.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' DialogResult.Yes.ToString gives "Yes", so this comparison is true only for the Yes
        ' button.
        If MessageBox.Show("Are you sure you want to save this eCommerce Item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Try
                With Me


                    Dim objEComItems As New IG_eComItems
                    ' Read from the selected DataRowView. The "None" row gives item type 0.
                    objEComItems.ItemTypeID = CType(CType(ddItemtype.SelectedItem, DataRowView)("ECOM_ItemTypeID"), Integer)
                    objEComItems.Title = .txtTitle.Text.Trim
                    objEComItems.Descr = .txtDescr.Text.Trim
                    objEComItems.SortOrder = .numSortOrder.Value
                    objEComItems.ImageURL = .txtLargeImageURL.Text.Trim
                    objEComItems.ImageLink = .txtLargeImageLink.Text.Trim
                    objEComItems.IconURL = .txtIconURL.Text.Trim
                    objEComItems.InfoURL = .txtInfoURL.Text.Trim
                    objEComItems.SmallImageLink = .txtSmallImageLink.Text.Trim
                    objEComItems.SmallImageURL = .txtSmallImageURL.Text.Trim
                    objEComItems.Price = .txtPrice.Text.Trim
                    objEComItems.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ' The change time is stored as a string in the current culture's format.
                    objEComItems.DateChanged = Date.Now.ToString
                    ' Each checkbox is stored as an integer flag: 1 when checked, 0 otherwise.
                    If .chkExpires.Checked Then
                        objEComItems.Expires = 1
                    Else
                        objEComItems.Expires = 0
                    End If
                    ' Start and end dates are saved as short date strings even when chkExpires is
                    ' unchecked. The Expires flag tells whether they apply.
                    objEComItems.StartDate = .dteStartDate.Value.ToShortDateString
                    objEComItems.EndDate = .dteEndDate.Value.ToShortDateString
                    If .chkMembersOnly.Checked Then
                        objEComItems.RestrictForMembersOnly = 1
                    Else
                        objEComItems.RestrictForMembersOnly = 0
                    End If
                    If .chkRestrictForAffiliations.Checked Then
                        objEComItems.RestrictForAffiliations = 1
                    Else
                        objEComItems.RestrictForAffiliations = 0
                    End If
                    If .chkShowAsTeaser.Checked Then
                        objEComItems.ShowAsTeaserIfRestricted = 1
                    Else
                        objEComItems.ShowAsTeaserIfRestricted = 0
                    End If
                    If .chkInactive.Checked Then
                        objEComItems.Inactive = 1
                    Else
                        objEComItems.Inactive = 0
                    End If
                    If .chkSalesTax.Checked Then
                        objEComItems.SalesTax = 1
                    Else
                        objEComItems.SalesTax = 0
                    End If
                    objEComItems.TeaserMessage = .txtTeaserMessage.Text.Trim
                    objEComItems.RestrictedMessage = .txtRestrictedMessage.Text.Trim
                    objEComItems.ItemNum = CType(CType(ddRevenueItem.SelectedItem, DataRowView).Item("ItemNum"), Integer)
                    If .chkAllowDownload.Checked Then
                        objEComItems.ShippingAllowDownload = 1
                    Else
                        objEComItems.ShippingAllowDownload = 0
                    End If
                    ' If nothing is selected, SelectedValue is Nothing, and CType converts Nothing
                    ' to 0 for Integer.
                    objEComItems.ContentID = CType(ddWebContent.SelectedValue, Integer)
                    ' Text such as "30" converts to 30. Empty or non-numeric text throws
                    ' InvalidCastException, and the save stops at this line.
                    objEComItems.DownloadAccessDays = CType(.txtDownloadAccessDays.Text.Trim, Integer)
                    objEComItems.Keywords = .txtSearchKeywords.Text.Trim
                    objEComItems.ItemNum_SalesTax = CType(CType(ddSalesTaxRevenueItem.SelectedItem, DataRowView)("ItemNum"), Integer)
                    If .chkLimitedInventory.Checked Then
                        objEComItems.LimitedInventory = 1
                    Else
                        objEComItems.LimitedInventory = 0
                    End If
                    objEComItems.MinOrder = .numMinOrder.Value
                    objEComItems.UnitOfMeasure = .txtUnitOfMeasure.Text.Trim
                    ' Follows the same conversion rule as the download access days: "" or letters
                    ' throw, while digits convert.
                    objEComItems.ProfileID = CType(txtProfileID.Text, Integer)
                    ' Only inserts set DateCreated.
                    If mobj_EditMode = ECOM_ItemEditModeEnum.Insert Then
                        objEComItems.DateCreated = Date.Now.ToString
                        objEComItems.InserteCOM_Items()

                        ' Codes are written only while the affiliation restriction is checked. One
                        ' object is reused for every grid row, with its fields overwritten before
                        ' each insert.
                        Dim objECommerceItemAffCodes As New IG_eComItemAffCodes
                        If .chkRestrictForAffiliations.Checked Then
                            Dim r As Xceed.Grid.DataRow
                            For Each r In .dgAffCodes.DataRows
                                objECommerceItemAffCodes.AffCode = r.Cells.Item(0).Value.ToString
                                objECommerceItemAffCodes.ECOM_itemid = objEComItems.ItemID
                                objECommerceItemAffCodes.InsertECOM_ItemAffCodes()
                            Next
                        End If

                        ' SetDefaultValues runs before the custom field and category loops below,
                        ' so those loops read the datasets as it leaves them.
                        SetDefaultValues()

                    Else
                        ' Updates target the item this form was opened for.
                        objEComItems.ItemID = .mint_ECOM_ItemID
                        objEComItems.UpdateeCOM_Items()

                        Dim objECommerceItemAffCodes As New IG_eComItemAffCodes
                        ' All stored codes are removed first and then rewritten from the grid.
                        ' Saving with the restriction unchecked therefore leaves the item with no
                        ' codes.
                        objECommerceItemAffCodes.DeleteECOM_ItemAffCodes(.mint_ECOM_ItemID) 'Delete affcodes for item.
                        If .chkRestrictForAffiliations.Checked Then
                            Dim r As Xceed.Grid.DataRow
                            For Each r In .dgAffCodes.DataRows
                                objECommerceItemAffCodes.AffCode = r.Cells.Item(0).Value.ToString
                                objECommerceItemAffCodes.ECOM_itemid = objEComItems.ItemID
                                objECommerceItemAffCodes.InsertECOM_ItemAffCodes()
                            Next
                        End If
                    End If

                    ' Builds one value per custom field row, even if the value is empty, and hands
                    ' the whole list to the manager in a single call keyed by the item ID.
                    Dim objCustomFieldManager As New BelreNo.WC_eCom_ItemTypeCustomFieldItemValueManager
                    Dim values As New List(Of WC_eCom_ItemTypeCustomFieldItemValue)
                    For Each CustomFieldRow As DataRow In Me.dsCustomFields.Tables(0).Rows
                        Dim value As New WC_eCom_ItemTypeCustomFieldItemValue
                        value.ItemID = objEComItems.ItemID
                        ' Values are saved under the item type selected now, not the type the
                        ' fields were loaded for.
                        value.ItemTypeID = CType(CType(ddItemtype.SelectedItem, DataRowView)("ECOM_ItemTypeID"), Integer)
                        value.ItemTypeCustomFieldID = CType(CustomFieldRow.Item("ItemTypeCustomFieldID"), Integer)
                        value.Value = CustomFieldRow.Item("Value").ToString
                        values.Add(value)
                    Next
                    objCustomFieldManager.DeleteCurrenteItemValuesAndInsertNewValues(objEComItems.ItemID, values)

                    Dim objCategoryItemValueManager As New BelreNo.WC_eCom_ItemCategoryManager
                    Dim categoryvalues As New List(Of WC_eCom_ItemCategory)
                    For Each CategoryRow As DataRow In dsCategories.Tables(0).Rows
                        Dim value As New WC_eCom_ItemCategory
                        value.ItemID = objEComItems.ItemID
                        ' The cell goes through ToString before conversion, so a numeric ID such
                        ' as 42 stored in any type becomes the integer 42.
                        value.CategoryID = CType(CategoryRow.Item("CategoryID").ToString, Integer)
                        categoryvalues.Add(value)
                    Next
                    objCategoryItemValueManager.DeleteCurrenteItemCategoryValuesAndInsertNewValues(objEComItems.ItemID, categoryvalues)

                    ' Setting DialogResult closes a form shown with ShowDialog and reports OK to
                    ' the caller.
                    DialogResult = Windows.Forms.DialogResult.OK
                End With
            Catch ex As Exception
                Throw ex
            End Try
        End If
        ' Runs after a No answer and after a completed save. An exception rethrown above skips it.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On leaving the field, reformats the price as currency in the current culture. Under US
    ''' settings, "12.5" becomes "$12.50". Text CDbl cannot parse throws InvalidCastException.
    ''' </summary>
    Private Sub txtecomitemprice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.Leave
        If txtPrice.Text <> "" Then
            txtPrice.Text = Format(CDbl(txtPrice.Text), "c")
        End If
    End Sub

    ''' <summary>
    ''' Blank codes are ignored, and duplicates are compared without regard to case, so "gold" is
    ''' not added when "GOLD" is listed. The grid is rebound after each add, and its single column
    ''' is stretched to the grid's width.
    ''' </summary>
    Private Sub AddAffCodeToList(ByVal AffCode As String)
        If String.IsNullOrWhiteSpace(AffCode) Then
            Exit Sub
        End If
        Dim existingCodes As List(Of String) = (From x As DataRow In dsAffCodes.Tables(0).Rows Select x(0)).Cast(Of String)().ToList()
        If existingCodes.Contains(AffCode, StringComparer.InvariantCultureIgnoreCase) Then
            Exit Sub
        Else
            Dim drAffCodes As DataRow
            drAffCodes = dsAffCodes.Tables(0).NewRow
            drAffCodes(0) = AffCode
            dsAffCodes.Tables(0).Rows.Add(drAffCodes)
            dgAffCodes.DataSource = dsAffCodes.Tables(0)
            dgAffCodes.Columns(0).Width = dgAffCodes.Width
        End If
    End Sub

    ''' <summary>
    ''' Items in ddAffCodes are strings, so ToString returns the code itself.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If ddAffCodes.SelectedItem IsNot Nothing Then
            AddAffCodeToList(ddAffCodes.SelectedItem.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected row is removed per click.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If dgAffCodes.SelectedRows.Count > 0 Then
            dgAffCodes.SelectedRows(0).Remove()
        End If
    End Sub

    Private Sub cmdAddCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddCategory.Click
        ' With ValueMember set to "Value", SelectedValue is the category object. It is Nothing
        ' while the combo is unbound, and AddCategory ignores Nothing.
        Dim Category As WC_eCom_Categories = ddCategories.SelectedValue
        AddCategory(Category)
    End Sub
    ''' <summary>
    ''' Creates a new manager on each call and passes Nothing as the second argument. AddCategory
    ''' and LoadeCommItemCategories both format keys with this result.
    ''' </summary>
    Private Function BreadcrumbCategory(ByVal Category As WC_eCom_Categories) As String
        Dim manager As New WC_eCom_CategoriesManager
        Dim breadcrumb As String = manager.GetCategoryBreadcrumbString(Category, Nothing)
        Return breadcrumb
    End Function
    Private Sub cmdRemoveCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemoveCategory.Click
        If dgCategories.SelectedRows.Count > 0 Then
            dgCategories.SelectedRows(0).Remove()
        End If
    End Sub

    ''' <summary>
    ''' This box enables both the affiliation list and the teaser group. chkMembersOnly also toggles
    ''' grpTeaser, so whichever box changed last decides the teaser group's state. For example,
    ''' checking members-only and then unchecking affiliations disables it.
    ''' </summary>
    Private Sub chkRestrictForAffiliations_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRestrictForAffiliations.CheckedChanged
        If chkRestrictForAffiliations.Checked Then
            grpAffiliations.Enabled = True
            grpTeaser.Enabled = True
        Else
            grpAffiliations.Enabled = False
            grpTeaser.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The expiry date pickers are editable only while chkExpires is checked.
    ''' </summary>
    Private Sub chkExpires_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExpires.CheckedChanged
        If chkExpires.Checked Then
            Me.grpExpireDates.Enabled = True
        Else
            Me.grpExpireDates.Enabled = False
        End If
    End Sub

    Private Sub chkMembersOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMembersOnly.CheckedChanged
        If chkMembersOnly.Checked Then
            Me.grpTeaser.Enabled = True
        Else
            Me.grpTeaser.Enabled = False
        End If
    End Sub


#End Region

#Region "toolbar menu methods"

    ''' <summary>
    ''' Adding an option needs a saved item ID for the child dialog. After the option is saved,
    ''' options are reloaded so the grid shows it.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If mint_ECOM_ItemID > 0 Then
            Dim objeComEditItemOption As New frmeComEditItemOption
            objeComEditItemOption.EditMode = frmeComEditItemOption.EditModeEnum.Insert
            objeComEditItemOption.ItemID = mint_ECOM_ItemID
            If objeComEditItemOption.ShowDialog = Windows.Forms.DialogResult.OK Then
                MessageBox.Show("Option Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetItemOptions(mint_ECOM_ItemID)
            End If
        Else
            MessageBox.Show("You can only add item options to an already saved item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens one update dialog per selected option, in grid order. Options are reloaded once after
    ''' the loop, whether or not any dialog returned OK. Each selected row must have an OptionID
    ''' cell.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim r As Xceed.Grid.DataRow
        For Each r In dgItemOptions.DataRows
            If r.IsSelected Then

                Dim objItemOption As New frmeComEditItemOption
                objItemOption.EditMode = frmeComEditItemOption.EditModeEnum.Update
                objItemOption.ItemID = mint_ECOM_ItemID
                objItemOption.OptionID = r.Cells("OptionID").Value
                If objItemOption.ShowDialog = Windows.Forms.DialogResult.OK Then
                    MessageBox.Show("Option Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Next
        GetItemOptions(mint_ECOM_ItemID)
    End Sub

    ''' <summary>
    ''' Deletes every selected option as soon as it is reached, with no confirmation, and shows one
    ''' message per row. The grid keeps showing the deleted rows until the reload after the loop.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim r As Xceed.Grid.DataRow
        For Each r In dgItemOptions.DataRows
            If r.IsSelected Then
                Dim objECommerceItemOptions As New IG_eComItemOptions
                objECommerceItemOptions.OptionID = CType(r.Cells("OptionID").Value, Integer)
                objECommerceItemOptions.DeleteeCom_ItemOptions()
                MessageBox.Show("Option Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Next
        GetItemOptions(mint_ECOM_ItemID)
    End Sub

    ''' <summary>
    ''' Adding an option type can change whether the options grid is enabled, so GetItemOptions is
    ''' called after a successful save.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If mint_ECOM_ItemID > 0 Then
            Dim objItemOptionType As New frmeComEditItemOptionType
            objItemOptionType.ItemID = mint_ECOM_ItemID
            objItemOptionType.EditMode = frmeComEditItemOptionType.EditModeEnum.Insert
            If objItemOptionType.ShowDialog = Windows.Forms.DialogResult.OK Then
                MessageBox.Show("Item Option Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetItemOptions(mint_ECOM_ItemID)
            End If
        Else
            MessageBox.Show("You can only add item option types to an already saved item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

End Class
