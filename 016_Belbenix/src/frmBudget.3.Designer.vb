Partial Class frmBudget
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    Friend WithEvents lblTargetSearch As System.Windows.Forms.Label
    Friend WithEvents lblQuotaSearch As System.Windows.Forms.Label
    Friend WithEvents txtActualSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtTargetSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtQuotaSearch As System.Windows.Forms.TextBox
    Friend WithEvents DsBudgetUsers1 As Belbenix.dsBudgetUsers
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsBudgetRevenueItems1 As Belbenix.dsBudgetRevenueItems
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsBudgetTypes1 As Belbenix.dsBudgetTypes
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daBudgetType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daBudget As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsBudgets1 As Belbenix.dsBudgets
    Friend WithEvents celldataRowTemplate1BudgetID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BudgetTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UserNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UserName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Month As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Year As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Quota As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Target As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Actual As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1BudgetID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BudgetTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UserNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UserName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Month As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Year As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Quota As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Target As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Actual As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BudgetTypeName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1BudgetTypeName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtBudgetID As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileNameSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileNameNew As System.Windows.Forms.TextBox
    Friend WithEvents lblMonthSearch As System.Windows.Forms.Label
    Friend WithEvents ddMonthSearch As System.Windows.Forms.ComboBox
    Friend WithEvents DsBudgetUsers2 As Belbenix.dsBudgetUsers
    Friend WithEvents DsBudgetUsers3 As Belbenix.dsBudgetUsers
    Friend WithEvents DsBudgetTypes2 As Belbenix.dsBudgetTypes
    Friend WithEvents DsBudgetTypes3 As Belbenix.dsBudgetTypes
    Friend WithEvents DsBudgetRevenueItems2 As Belbenix.dsBudgetRevenueItems
    Friend WithEvents DsBudgetRevenueItems3 As Belbenix.dsBudgetRevenueItems
    Friend WithEvents cellColumnManagerRow1BudgetID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BudgetID1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1BudgetTypeID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BudgetTypeID1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Descr1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Descr1 As Xceed.Grid.DataCell
#End Region
End Class
