' Lets the user preview and apply opt-in/opt-out changes to the optional revenue items on one
' invoice. SetInvoice loads the invoice (with payments when IncludePaymentsInModification is set),
' keeps only the optional items that appear among its line items, and binds both to grids.
' GetProposedInvoice turns the item flags into settings and asks the revenue service for a
' proposed invoice and total. Editing an optional item disables cmdModify until btnUpdate rebuilds
' the proposal. mlst_Settings must already hold a list before the first proposal, because it is
' cleared rather than created.
Imports TeltaTia
Imports Xceed.Grid
Partial Public Class frmOptionaRevItemModifyInvoice
    Inherits System.Windows.Forms.Form

    Public Property OptionalRevItems As List(Of WC_OptionalRevenueItem)
        Get
            Return mlst_OptionalRevItems
        End Get
        Set(value As List(Of WC_OptionalRevenueItem))
            mlst_OptionalRevItems = value
        End Set
    End Property
    Public Property Settings As List(Of WC_OptionalRevenueItemSetting)
        Get
            Return mlst_Settings
        End Get
        Set(value As List(Of WC_OptionalRevenueItemSetting))
            mlst_Settings = value
        End Set
    End Property

    Public Property Invoice As WC_Invoice
        Get
            Return mobj_Invoice
        End Get
        Set(value As WC_Invoice)
            mobj_Invoice = value
        End Set
    End Property

    Public Property IncludePaymentsInModification As Boolean
        Get
            Return mbol_IncludePaymentsInModification
        End Get
        Set(value As Boolean)
            mbol_IncludePaymentsInModification = value
        End Set
    End Property

    Public Sub SetInvoice(InvoiceNum As Integer)
        ' Set IncludePaymentsInModification before calling this, since it picks which service call
        ' loads the invoice.
        If Not IncludePaymentsInModification Then
            mobj_Invoice = mobj_WebClient.Revenue.GetInvoice(InvoiceNum)
        Else
            mobj_Invoice = mobj_WebClient.Revenue.GetInvoiceAndInvoicePayments(InvoiceNum)
        End If
        lblInvoiceNum.Text = mobj_Invoice.InvoiceNum.ToString
        mlst_OptionalRevItems = CType(mobj_WebClient.Revenue.GetInvoiceModificationOptionalRevenueItems(), List(Of WC_OptionalRevenueItem))
        lblOriginalTotalAmount.Text = mobj_Invoice.TotalCost.ToString("c")

        ' An item is kept only if its ID matches some line item's ItemNum: line items 5 and 9 with
        ' optional items 5 and 7 leave only item 5.
        Dim lst_InvoiceLineItemNums As List(Of Integer) = (From x In mobj_Invoice.InvoiceLineItems Select x.ItemNum).ToList
        mlst_OptionalRevItems = (From x In mlst_OptionalRevItems Where lst_InvoiceLineItemNums.Contains(x.ID)).ToList

        ' Each item's flags are swapped so OptIn becomes the inverse of the loaded value and
        ' OptOut takes the loaded value, e.g. loaded OptIn True gives OptIn False, OptOut True.
        mlst_OptionalRevItems.ForEach(Sub(x)
                                          Dim bolOptIn As Boolean = x.OptIn
                                          x.OptIn = Not bolOptIn
                                          x.OptOut = bolOptIn
                                      End Sub)

        WC_InvoiceBindingSource.DataSource = mobj_Invoice.InvoiceLineItems
        WC_OptionalRevenueItemBindingSource.DataSource = mlst_OptionalRevItems

        GetProposedInvoice()
    End Sub

    Public Sub GetProposedInvoice()
        ' The settings list is rebuilt from scratch on every proposal so it mirrors the current
        ' grid state exactly.
        mlst_Settings.Clear()
        For Each objOpRevitem In mlst_OptionalRevItems
            Dim objOpRevSetting As New WC_OptionalRevenueItemSetting
            objOpRevSetting.RevenueItemsOptionalID = objOpRevitem.ID
            objOpRevSetting.OptedIn = objOpRevitem.OptIn
            objOpRevSetting.OptedOut = objOpRevitem.OptOut
            ' Only items in the Added state send their ComputedAmount as an overridden custom
            ' amount; others leave those fields at their defaults.
            If objOpRevitem.ObjectState = WC_DataStructureBase.ObjectStateEnum.Added Then
                objOpRevSetting.CustomAmount = CDec(objOpRevitem.ComputedAmount)
                objOpRevSetting.Overridden = True
            End If
            mlst_Settings.Add(objOpRevSetting)
        Next

        mobj_ProposedInvoice = mobj_WebClient.Revenue.GetOptionalRevenueItemModifiedInvoice(mobj_Invoice, mlst_Settings)
        WC_ProposedInvoiceBindingSource.DataSource = mobj_ProposedInvoice.InvoiceLineItems
        ' The proposed total is summed from ProposedAmount of each returned line item.
        lblProposedTotalAmount.Text = mobj_ProposedInvoice.InvoiceLineItems.Sum(Function(x) x.ProposedAmount).ToString("c")
        cmdModify.Enabled = True
        btnUpdate.Enabled = False
    End Sub

    Private Sub WC_OptionalRevenueItemBindingSource_CurrentItemChanged(sender As Object, e As System.EventArgs) Handles WC_OptionalRevenueItemBindingSource.CurrentItemChanged
        ' Any change to the current optional item makes the shown proposal stale, so cmdModify
        ' stays off until GetProposedInvoice runs again.
        cmdModify.Enabled = False
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As System.EventArgs) Handles btnUpdate.Click
        GetProposedInvoice()
    End Sub


End Class
