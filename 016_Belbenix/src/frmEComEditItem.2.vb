' Holds part of an edit form for an e-commerce item: grid column and cell fields, two properties
' and the load logic. The caller sets ECOM_ItemEditMode and, for editing, ECOM_ItemID before the
' form loads, because Load reads both. Load attaches context menus, applies form defaults and
' fills the lookup lists. It then either pulls the stored item and its child data through
' GetCurrentRecord, or sets blank defaults and strips the later tab pages. Any exception,
' including one rethrown by GetCurrentRecord, ends in Load's handler, which records it through
' IG_Error and shows the message.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Partial Public Class frmEComEditItem
    Inherits WC_WindowsForm

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to these grid columns and cells with
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents colShippingTypeID As Xceed.Grid.DataBoundColumn
    Private WithEvents colFixedAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colVariableAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colShippingUnits As Xceed.Grid.DataBoundColumn
    Private WithEvents colShippingUnitLabel As Xceed.Grid.DataBoundColumn
    Private WithEvents colFormula As Xceed.Grid.DataBoundColumn
    Private WithEvents colShippingType As Xceed.Grid.DataBoundColumn
    Private WithEvents cellDataRow1ItemShippingTypeID As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1ItemID As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1ShippingTypeID As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1FixedAmount As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1VariableAmount As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1ShippingUnits As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1ShippingUnitLabel As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1Formula As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1ShippingType As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow4ItemShippingTypeID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ItemID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ShippingTypeID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4FixedAmount As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4VariableAmount As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ShippingUnits As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ShippingUnitLabel As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4Formula As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ShippingType As Xceed.Grid.ColumnManagerCell

    ''' <summary>
    ''' Load binds this grid to the first table of dsCategories, shows column 0 across the full grid
    ''' width and hides column 1.
    ''' </summary>
    Private WithEvents dgCategories As Xceed.Grid.GridControl

#Region " Properties "
    ''' <summary>
    ''' Load reads this to choose its path, so it must be set before the form is shown.
    ''' </summary>
    Public Property ECOM_ItemEditMode() As ECOM_ItemEditModeEnum
        Get
            Return mobj_EditMode
        End Get
        Set(ByVal Value As ECOM_ItemEditModeEnum)
            mobj_EditMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Used only when the edit mode is Edit, as the key for GetCurrentRecord.
    ''' </summary>
    Public Property ECOM_ItemID() As Integer
        Get
            Return mint_ECOM_ItemID
        End Get
        Set(ByVal Value As Integer)
            mint_ECOM_ItemID = Value
        End Set
    End Property
#End Region


#Region " Procedures "

    ''' <summary>
    ''' The lookup lists are filled before GetCurrentRecord runs, because a bound ComboBox only
    ''' accepts a SelectedValue that matches an item already in its list.
    ''' </summary>
    Private Sub frmECOM_Edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            dgItemOptions.ContextMenu = ContextMenu1
            dgItemOptionTypes.ContextMenu = ContextMenu2
            dgItemShippingTypes.ContextMenu = ContextMenu3

            Dim lobj_FormSetup As FormSetUp
            lobj_FormSetup = New FormSetUp
            ' Defaults are applied before any list is bound, so the loads below start from the
            ' standard form setup.
            lobj_FormSetup.ApplyDefaults(Me)

            LoadeCommItemTypes()
            LoadeCommItemCategories()
            LoadRevenueItems()
            LoadAffCodes()

            Dim lobj_Type As New IG_WebContentType
            ' Copy gives a separate table, so the "..." row added below does not change the table
            ' that GetWebContentTypes returned.
            Dim ldt_types As DataTable = lobj_Type.GetWebContentTypes(False).Copy
            ' The placeholder row carries ID 0, and selecting 0 at the end of this block means no
            ' content type is chosen.
            Dim lrow_empty As DataRow = ldt_types.NewRow()
            lrow_empty("ContentType") = "..."
            lrow_empty("ContentTypeID") = 0
            ldt_types.Rows.Add(lrow_empty)

            ddWebContentType.DataSource = ldt_types
            ddWebContentType.DisplayMember = "ContentType"
            ddWebContentType.ValueMember = "ContentTypeID"
            ddWebContentType.SelectedValue = 0

            Dim lobj_Cont As New IG_WebContent
            ddWebContent.DataSource = lobj_Cont.GetWebContentNonInternalRecords(True)
            ddWebContent.DisplayMember = "Title"
            ddWebContent.ValueMember = "ContentID"

            dgCategories.DataSource = dsCategories.Tables(0)
            dgCategories.Columns(0).Width = dgCategories.Width
            dgCategories.Columns(0).Visible = True
            dgCategories.Columns(1).Visible = False

            ' Edit mode fills the controls from the database; any other mode starts from blank
            ' values.
            If mobj_EditMode = ECOM_ItemEditModeEnum.Edit Then
                GetCurrentRecord(mint_ECOM_ItemID)
            Else
                SetDefaultValues()
                ' Each RemoveAt(2) removes whatever page is at index 2 at that moment, so later
                ' pages shift down. With ten pages (0 to 9), the first call removes page 2 and old
                ' page 3 becomes index 2. After eight calls only pages 0 and 1 remain. With fewer
                ' pages the calls throw, and the handler below catches it.
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
                TabControl1.TabPages.RemoveAt(2)
            End If
        Catch ex As Exception
            ' The error is recorded with time, user, database, stack trace and form name, then
            ' shown. The form stays open with whatever had loaded before the failure.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            ' The inner exception text is stored only when one exists.
            If Not ex.InnerException Is Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only these controls are reset; every other control keeps its designer value.
    ''' </summary>
    Private Sub SetDefaultValues()

        txtTitle.Text = ""
        txtDescr.Text = ""

        numSortOrder.Value = 1

        txtSmallImageURL.Text = ""
        txtSmallImageLink.Text = ""
        txtIconURL.Text = ""
        txtInfoURL.Text = ""
        ' New items show a plain "0.00", while edit mode shows the price in currency format.
        txtPrice.Text = "0.00"
        chkAllowDownload.Checked = False
        chkSalesTax.Checked = False

    End Sub

    ''' <summary>
    ''' Every row the query returns overwrites the controls, so the last row wins. If no row
    ''' matches, the controls keep their values, but the child loads after the loop still run.
    ''' </summary>
    Private Sub GetCurrentRecord(ByVal ItemID As Integer)
        Try
            Dim lobj_Data As New IG_Data("")
            lobj_Data.OpenDataReader("Select * From eCom_Items Where ItemID = " & ItemID.ToString)
            Do While lobj_Data.DataReader.Read
                txtTitle.Text = lobj_Data.DataReader("Title").ToString
                txtDescr.Text = lobj_Data.DataReader("Descr").ToString
                ' CDec, CInt, CDate and CBool throw InvalidCastException on a DBNull column. That
                ' exception leaves through the rethrow to Load's handler.
                numSortOrder.Value = CDec(lobj_Data.DataReader("SortOrder"))
                txtLargeImageURL.Text = lobj_Data.DataReader("ImageURL").ToString
                txtLargeImageLink.Text = lobj_Data.DataReader("ImageLink").ToString
                txtSmallImageURL.Text = lobj_Data.DataReader("SmallImageURL").ToString
                txtSmallImageLink.Text = lobj_Data.DataReader("SmallImageLink").ToString


                txtIconURL.Text = lobj_Data.DataReader("IconURL").ToString
                txtInfoURL.Text = lobj_Data.DataReader("InfoURL").ToString
                ' The "c" format uses the current culture. For example, 12.5 shows as "$12.50"
                ' under en-US.
                txtPrice.Text = Format(CDbl(lobj_Data.DataReader("Price")), "c")
                ddRevenueItem.SelectedValue = CInt(lobj_Data.DataReader("ItemNum"))
                ddItemtype.SelectedValue = CInt(lobj_Data.DataReader("ItemTypeID"))
                numMinOrder.Value = CInt(lobj_Data.DataReader("MinOrder"))
                txtUnitOfMeasure.Text = lobj_Data.DataReader("UnitOfMeasure").ToString

                ' CInt rounds a fractional value before it becomes text. For example, 7.6 shows as
                ' "8".
                txtProfileID.Text = CStr(CInt(lobj_Data.DataReader("ProfileID")))

                If CBool(lobj_Data.DataReader("SalesTax")) Then
                    chkSalesTax.Checked = True
                Else
                    chkSalesTax.Checked = False
                End If
                If CBool(lobj_Data.DataReader("Expires")) Then
                    chkExpires.Checked = True
                Else
                    chkExpires.Checked = False
                End If

                If CBool(lobj_Data.DataReader("Inactive")) Then
                    chkInactive.Checked = True
                Else
                    chkInactive.Checked = False
                End If

                If CBool(lobj_Data.DataReader("RestrictForMembersOnly")) Then
                    chkMembersOnly.Checked = True
                Else
                    chkMembersOnly.Checked = False
                End If

                If CBool(lobj_Data.DataReader("RestrictForAffiliations")) Then
                    chkRestrictForAffiliations.Checked = True
                Else
                    chkRestrictForAffiliations.Checked = False
                End If

                If CBool(lobj_Data.DataReader("ShowAsTeaserIfRestricted")) Then
                    chkShowAsTeaser.Checked = True
                Else
                    chkShowAsTeaser.Checked = False
                End If

                If CBool(lobj_Data.DataReader("ShippingAllowDownload")) Then
                    chkAllowDownload.Checked = True
                Else
                    chkAllowDownload.Checked = False
                End If

                ' ToString turns a null value into empty text instead of throwing.
                txtDownloadAccessDays.Text = lobj_Data.DataReader("DownloadAccessDays").ToString

                ddWebContent.SelectedValue = CInt(lobj_Data.DataReader("ContentID"))

                dteStartDate.Value = CDate(lobj_Data.DataReader("StartDate"))
                dteEndDate.Value = CDate(lobj_Data.DataReader("EndDate"))

                txtTeaserMessage.Text = lobj_Data.DataReader("TeaserMessage").ToString
                txtRestrictedMessage.Text = lobj_Data.DataReader("RestrictedMessage").ToString
                txtSearchKeywords.Text = lobj_Data.DataReader("Keywords").ToString

                ddSalesTaxRevenueItem.SelectedValue = CInt(lobj_Data.DataReader("ItemNum_SalesTax"))

                If CBool(lobj_Data.DataReader("LimitedInventory")) Then
                    chkLimitedInventory.Checked = True
                Else
                    chkLimitedInventory.Checked = False
                End If

            Loop
            ' The reader is closed and the data object disposed before the child loads below run.
            lobj_Data.CloseDataReader()
            lobj_Data.Dispose()
            GetItemOptions(ItemID)
            GetItemShippingTypes(ItemID)
            GetItemInventory(ItemID)
            ' This uses the item type that the loop selected, so it must come after the loop. If
            ' no row was read, it uses whatever the list currently holds.
            GetItemCustomFieldValues(ItemID, CInt(ddItemtype.SelectedValue))
            GetItemCategories(ItemID)
            GetItemAffCodes(ItemID)
        Catch ex As Exception
            ' The exception is rethrown so Load's handler records it and shows it.
            Throw ex
        End Try
    End Sub

#End Region

End Class
