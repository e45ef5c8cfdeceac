Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents celldataRowTemplate2ServicePeriod_StartPeriod1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ServicePeriod_EndPeriod1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2CommissionPercent1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2CommissionAmount1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2EventSignUpID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2BillingID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProjectID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2PledgeID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentTypeDisplay2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentAmount2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentDate2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ApplyDate2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Descr2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ProfileID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ReferenceNum2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3InvoiceNum2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3InvoiceLineItemID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3PaymentID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3UnappliedPaymentID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentTypeID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentType2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DateCreated2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DateChanged2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ChangedBy2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3GLAccount2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Posted2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DatePosted2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Batch_Creation2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Batch_Posting2 As Xceed.Grid.DataCell
    Friend WithEvents Label17 As Label
    Friend WithEvents txtAttentionTo As TextBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Label19 As Label
    Friend WithEvents txtNotificationMessage As TextBox
    Friend WithEvents chkDisableAccess As CheckBox
    Friend WithEvents chkShowPayLink As CheckBox
End Class
