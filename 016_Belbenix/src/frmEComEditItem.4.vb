' Event handlers for an item-editing form: they manage the item's option types and shipping types,
' its web content choice, its inventory count, its custom fields and its linked profile. Every
' handler works on the item held in mint_ECOM_ItemID. The grid actions open a child dialog or
' delete the selected records, then reload the grid from the saved data. The profile buttons only
' set txtProfileID, and its TextChanged handler then refreshes the shown profile name.
Imports Belbenix.WC_QueueService
Imports BelreNo.EncryptionDecryption
Imports BelreNo

Partial Public Class frmEComEditItem
    Inherits WC_WindowsForm

#Region " Enums "
    Public Enum ECOM_ItemEditModeEnum
        Insert
        Edit
    End Enum
#End Region

#Region " Private Member Variables "
#End Region

#Region " Private Subs and Functions"

    ''' <summary>
    ''' A separate Update dialog opens for each selected option-type row, one after another. The
    ''' grid is reloaded once after the loop, whether each dialog returned OK or was cancelled.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        For Each lrow As Xceed.Grid.DataRow In dgItemOptionTypes.DataRows
            If lrow.IsSelected Then
                Dim lform As New frmeComEditItemOptionType
                lform.ItemID = mint_ECOM_ItemID
                ' The row is cast to CellRow so its cell can be read by column name, so the grid
                ' must have an "ItemOptionTypeID" column.
                lform.ItemOptionTypeID = CType(DirectCast(lrow, Xceed.Grid.CellRow).Cells("ItemOptionTypeID").Value, System.Int32)
                lform.EditMode = frmeComEditItemOptionType.EditModeEnum.Update
                If lform.ShowDialog = Windows.Forms.DialogResult.OK Then
                    MessageBox.Show("Item Option Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Next
        GetItemOptions(mint_ECOM_ItemID)
    End Sub

    ''' <summary>
    ''' Each selected option type is deleted at once, with no confirmation step, and the grid is
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        For Each lrow As Xceed.Grid.DataRow In dgItemOptionTypes.DataRows
            If lrow.IsSelected Then
                Dim litemOptionType As New IG_eComItemOptionTypes
                litemOptionType.ItemOptionTypeID = CType(DirectCast(lrow, Xceed.Grid.CellRow).Cells("ItemOptionTypeID").Value, System.Int32)
                litemOptionType.DeleteeCom_ItemOptionTypes()
            End If
        Next
        GetItemOptions(mint_ECOM_ItemID)
    End Sub

    Private Sub chkAllowDownload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowDownload.CheckedChanged
        If Not chkAllowDownload.Checked Then
            ' The web content group is enabled only while downloads are allowed.
            grpWebContent.Enabled = False
        Else
            grpWebContent.Enabled = True
        End If
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        '---open up form to edit Shipping Types.
        If mint_ECOM_ItemID > 0 Then
            Dim lform As New frmeComEditItemShippingType
            lform.ItemID = mint_ECOM_ItemID
            lform.EditMode = frmeComEditItemShippingType.EditModeEnum.Insert
            If lform.ShowDialog = Windows.Forms.DialogResult.OK Then
                MessageBox.Show("Item Shipping Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid is reloaded only when the dialog returned OK.
                GetItemShippingTypes(mint_ECOM_ItemID)
            End If
        Else
            MessageBox.Show("You can only add item shipping types to an already saved item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' The wait cursor stays on while the Update dialogs open in turn for each selected
        ' shipping-type row. It is reset after the grid reloads.
        Me.Cursor = Cursors.WaitCursor
        For Each lrow As Xceed.Grid.DataRow In dgItemShippingTypes.DataRows
            If lrow.IsSelected Then
                Dim lform As New frmeComEditItemShippingType
                lform.ItemID = mint_ECOM_ItemID
                lform.ItemShippingTypeID = CType(DirectCast(lrow, Xceed.Grid.CellRow).Cells("ItemShippingTypeID").Value, System.Int32)
                lform.EditMode = frmeComEditItemShippingType.EditModeEnum.Update
                If lform.ShowDialog = Windows.Forms.DialogResult.OK Then
                    MessageBox.Show("Item Shipping Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Next
        GetItemShippingTypes(mint_ECOM_ItemID)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        For Each lrow As Xceed.Grid.DataRow In dgItemShippingTypes.DataRows
            If lrow.IsSelected Then
                ' Each selected shipping type is deleted by its ID straight away.
                Dim litemShippingType As New IG_eComItemShippingTypes
                litemShippingType.ItemShippingTypeID = CType(DirectCast(lrow, Xceed.Grid.CellRow).Cells("ItemShippingTypeID").Value, System.Int32)
                litemShippingType.DeleteECom_ItemShippingTypes()
            End If
        Next
        GetItemShippingTypes(mint_ECOM_ItemID)
    End Sub

  Private Sub ddContentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddWebContentType.SelectedIndexChanged
    ' The handler acts only when the selection is a DataRowView. With no selection, SelectedItem
    ' is Nothing and the test fails.
    If TypeOf (ddWebContentType.SelectedItem) Is DataRowView Then
      Dim litem As DataRowView = CType(ddWebContentType.SelectedItem, DataRowView)
      Dim lcEComItem As New IG_WebContent
      ' The second list is refilled with the web content records whose type matches the selected
      ' ContentTypeID. It shows each record's Title and keeps its ContentID as the value.
      ddWebContent.DataSource = lcEComItem.GetWebContentRecordsByContentTypeID(CType(litem.Item("ContentTypeID"), Integer))
      ddWebContent.DisplayMember = "Title"
      ddWebContent.ValueMember = "ContentID"
    End If
  End Sub

  Private Sub cmdUpdateInventory_Click_1(sender As Object, e As EventArgs) Handles cmdUpdateInventory.Click
    Try
      Dim lcEcom_ItemInventory As New IG_eCom_ItemInventory


      ' The picker gives a positive amount, and the Remove option turns it into a negative change.
      ' For example, 5 with Remove checked sends -5 for the item.
      Dim lnum = CType(numInventoryItems.Value, Double)
      If rdoRemoveInventory.Checked Then
        lnum = lnum * -1
      End If
      lcEcom_ItemInventory.UpdateItemInventoryQuantity(lnum, mint_ECOM_ItemID)

      ' The inventory is reloaded so the display shows the quantity after the change.
      GetItemInventory(mint_ECOM_ItemID)
    Catch ex As Exception
      '--Record Error
      Dim lcError As New IG_Error
      ' Details of any failure are logged through IG_Error before the message is shown.
      lcError.ErrorDate = Date.Now.ToString
      lcError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
      lcError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
      lcError.StackTrace = ex.StackTrace
      lcError.ErrorMessage = ex.Message
      ' The inner exception is optional, so it is recorded only when present.
      If ex.InnerException IsNot Nothing Then
        lcError.InnerException = ex.InnerException.ToString()
      End If
      lcError.FormName = Me.Name
      lcError.RecordError()

      '--Show Problem
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Try
  End Sub

  Private Sub ddItemtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddItemtype.SelectedIndexChanged

    ' Custom field values depend on both the saved item and its type. They are reloaded only for a
    ' saved item whose selected type value is already an Integer.
    If mint_ECOM_ItemID > 0 Then
      If Not ddItemtype.SelectedValue Is Nothing Then
        If (TypeOf ddItemtype.SelectedValue Is Integer) Then
          GetItemCustomFieldValues(mint_ECOM_ItemID, CType(ddItemtype.SelectedValue, Integer))
        End If
      End If
    End If
  End Sub

  Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
    Try
      Dim lprofileID As Integer = 0
      ' Text that does not parse, such as "abc", leaves the profile name label unchanged. Any
      ' exception from the lookup is ignored.
      If Integer.TryParse(txtProfileID.Text, lprofileID) Then
        lblProfileName.Text = BelreNo.WC_ProfileManager.GetProfileReportName(lprofileID)
      End If

    Catch ex As Exception

    End Try

  End Sub

  Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
    ' Setting the text raises TextChanged, which fills in the profile name for the chosen ID.
    txtProfileID.Text = WC_WindowsFormApplication.GetWPFCommandObject().Profile_LookUpProfileID().ToString()

  End Sub
  Private Sub cmdProfileLookUpNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUpNone.Click
    ' Setting "0" raises TextChanged first, so the label is set to "None" afterwards to override
    ' whatever name the lookup returned for ID 0.
    txtProfileID.Text = "0"
    lblProfileName.Text = "None"

  End Sub
#End Region

End Class
