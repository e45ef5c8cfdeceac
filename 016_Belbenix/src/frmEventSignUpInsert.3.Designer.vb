Imports Belbenix.CoreModule
Imports Belbenix.CoreExtensions
Imports Belbenix.webConstants
Partial Class frmEventSignUpInsert
    Inherits WC_WindowsForm

    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents rdoPayAdvanceCreditCard As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DsEventsPaymentTypePickList1 As dsEventsPaymentTypePickList
    Friend WithEvents Column7 As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column7 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column7 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
