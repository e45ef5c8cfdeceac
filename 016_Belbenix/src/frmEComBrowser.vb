' Lists eCommerce items in a grid with a right-click menu for adding, editing, deleting and
' reloading them. On load, and after every change, GeteCommerceItems clears the display table and
' refills it from one SQL query joining items to their category, type and revenue data. It then
' overwrites column 31 of each row with a category label worked out from the item-to-category
' links. The add and edit dialogs, the delete call and the refresh item all finish by calling
' GeteCommerceItems, so the grid is rebuilt from the database rather than patched. Any failure is
' recorded through IG_Error with the user, database and form name, then shown to the user.
Imports BelreNo
Imports WelviNo
Imports System.Linq
Imports System.Windows.Forms.MessageBox
Public Class frmEComBrowser

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The context menu is attached to the grid before defaults are applied and items are
            ' loaded.
            dgCodes.ContextMenu = Me.ContextMenu1
            Dim defaultForm As New FormSetUp
            defaultForm.ApplyDefaults(Me) ' now form defs are applied
            GeteCommerceItems()

        Catch exError As Exception
            ' Builds an error record from the exception, including the inner exception when there
            ' is one, and sends it before showing the message.
            Dim errMessage As New IG_Error
            errMessage.ErrorDate = Date.Now.ToString
            errMessage.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            errMessage.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errMessage.StackTrace = exError.StackTrace
            errMessage.ErrorMessage = exError.Message
            If Not exError.InnerException Is Nothing Then
                errMessage.InnerException = exError.InnerException.ToString
            End If
            errMessage.FormName = Me.Name ' Record the form
            errMessage.RecordError() ' then send the Error Massage to the Server (Web)
            MessageBox.Show(exError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Private Functions"
    Private Sub GeteCommerceItems()
        Try
            ' Clearing first means each reload replaces the earlier rows instead of adding to
            ' them.
            DsECom_Items_Display1.Tables(0).Clear()
            Dim scInactive As New IG_Data("")
            ' ISNULL turns missing names, categories and types into empty strings. The subquery
            ' gives an inventory quantity of 0 when an item has no inventory row. Rows are sorted
            ' by the Inactive value first, then by Title.
            scInactive.GetDataAdapter("Select eCom_Items.*, ISNULL(ItemName, '') as ItemName, ISNULL(ECOM_Category, '') as Category, ISNULL(ECOM_ItemType, '') as ItemType, ISNULL((Select eCom_ItemInventory.Quantity From eCom_ItemInventory Where eCom_ItemInventory.ItemID = eCom_Items.ItemID), 0) as InventoryQuantity From eCom_Items Left Outer Join ECOM_Categories ON eCOM_Items.Categoryid = ECOM_Categories.ECOM_CategoryID Left Outer Join ECOM_ItemType ON eCom_Items.ItemTypeID = ECOM_ItemType.ECOM_ItemTypeID Left Outer Join RevenueItems ON eCom_Items.ItemNum = RevenueItems.ItemNum Order By eCom_Items.Inactive , eCom_Items.Title ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsECom_Items_Display1.Tables(0))
            scInactive.Dispose()
            Dim DG As New IG_DataGridUtilities
            DG.AddEmailAndURLHyperlinks(dgCodes, Me)

            'NOW SET THE PARENT CATEGORY STRING - NEED FOR SORTING BY CATEGORY NAME!
            Dim ecomcat As New WC_eCom_CategoriesManager
            Dim itemCatMan As New WC_eCom_ItemCategoryManager
            Dim ecomCategories As List(Of WC_eCom_Categories) = ecomcat.GeteCom_CategoriesList()
            Dim ecomItemCategories As List(Of WC_eCom_ItemCategory) = itemCatMan.GetAllECom_Categories()
            ' Column 31 is made writable only for the loop below and set back to read-only
            ' afterwards.
            DsECom_Items_Display1.Tables(0).Columns(31).ReadOnly = False
            For Each drECom As System.Data.DataRow In DsECom_Items_Display1.Tables(0).Rows
                Dim itemID As Integer = DirectCast(drECom(0), Integer) ' eCom_Items.ItemID is first field in table!
                ' Links with a category ID of zero or less are ignored. For example, an item
                ' linked to categories 3 and 0 counts as having only category 3.
                Dim MyCatIDs As List(Of Integer) = (From x In ecomItemCategories Where x.ItemID = itemID Where x.CategoryID > 0 Select x.CategoryID).ToList
                Dim MyCats As List(Of WC_eCom_Categories) = (From x In ecomCategories Where MyCatIDs.Contains(x.ECOM_CategoryID)).ToList
                ' No matching category gives an empty label, and two or more give "[Multiple]".
                ' Only a single category gets the full breadcrumb path, which is built from the
                ' complete category list.
                If MyCats.Count = 0 Then
                    drECom(31) = "" ' eCommerce Category
                ElseIf MyCats.Count > 1 Then
                    drECom(31) = "[Multiple]"
                Else
                    drECom(31) = ecomcat.GetCategoryBreadcrumbString(MyCats(0), ecomCategories)
                End If
            Next
            DsECom_Items_Display1.Tables(0).Columns(31).ReadOnly = True

        Catch exError As Exception
            ' Same error recording as the load handler, so a failed reload is logged and reported
            ' without closing the form.
            Dim errMessage As New IG_Error
            errMessage.ErrorDate = Date.Now.ToString
            errMessage.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            errMessage.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errMessage.StackTrace = exError.StackTrace
            errMessage.ErrorMessage = exError.Message
            If Not exError.InnerException Is Nothing Then
                errMessage.InnerException = exError.InnerException.ToString
            End If
            errMessage.FormName = Me.Name ' Record the form
            errMessage.RecordError() ' then send the Error Massage to the Server (Web)
            MessageBox.Show(exError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

#Region "Grid Commands"
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Dim EComEdit As New frmEComEditItem
        EComEdit.ECOM_ItemEditMode = frmEComEditItem.ECOM_ItemEditModeEnum.Insert
        ' The grid is reloaded only when the dialog returns OK.
        If EComEdit.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("eCommerce Item Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GeteCommerceItems()
        End If
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        Cursor = Cursors.WaitCursor
        ' Each selected row opens its own modal edit dialog in turn. The grid is reloaded once
        ' after all of them, whether each dialog was saved or cancelled.
        For Each dtRow As Xceed.Grid.DataRow In Me.dgCodes.DataRows
            If dtRow.IsSelected = True Then
                Dim eComEdit As New frmEComEditItem
                eComEdit.ECOM_ItemEditMode = frmEComEditItem.ECOM_ItemEditModeEnum.Edit
                eComEdit.ECOM_ItemID = CInt(dtRow.Cells("ItemID").Value)
                If eComEdit.ShowDialog() = DialogResult.OK Then
                    MessageBox.Show("eCommerce Item Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Next
        GeteCommerceItems()
        Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim dlgRes As DialogResult
        ' The confirmation is asked once, before any selected row is looked at.
        dlgRes = MessageBox.Show("Are you sure you want to delete the selected eCommerce Item?", "Message", MessageBoxButtons.YesNo)
        If dlgRes = Windows.Forms.DialogResult.Yes Then
            For Each dtRow As Xceed.Grid.DataRow In Me.dgCodes.DataRows
                ' Only the first selected row is deleted. Exit For is needed because
                ' GeteCommerceItems has just cleared and refilled the table behind the rows being
                ' looped over.
                If dtRow.IsSelected = True Then
                    Dim eComEdit As New IG_eComItems
                    eComEdit.ItemID = CInt(dtRow.Cells("ItemID").Value)
                    eComEdit.DeleteeCOM_Items()
                    MessageBox.Show("eCommerce Item Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GeteCommerceItems()
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Manual refresh that rebuilds the grid, including the category labels, from the database.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        GeteCommerceItems()
    End Sub

#End Region


End Class
