Partial Class frmNewProfileWizard
    Inherits WC_WindowsForm

    Friend WithEvents lstMC_SelectedAffCodes As System.Windows.Forms.ListBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsNewProfileWizard As System.Data.DataSet
    Friend WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents DataColumn83 As System.Data.DataColumn
    Friend WithEvents ddBillingSoldBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents DsUserPickList2 As Belbenix.dsUserPickList
    Friend WithEvents DataColumn84 As System.Data.DataColumn
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Public WithEvents chkProspect As System.Windows.Forms.CheckBox
    Friend WithEvents DataColumn85 As System.Data.DataColumn
    Friend WithEvents cmdMC_Remove As System.Windows.Forms.Button
    Friend WithEvents chkSaveAndAddAnother As System.Windows.Forms.CheckBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkReminderDate As System.Windows.Forms.CheckBox
    Friend WithEvents lblReminderDate As System.Windows.Forms.Label
    Friend WithEvents dteReminderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkNextContactDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtExt As System.Windows.Forms.TextBox
    Friend WithEvents lblExt As System.Windows.Forms.Label
    Friend WithEvents txtMobilePhone As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txtCon_Descr As System.Windows.Forms.TextBox
    Friend WithEvents DataColumn86 As DataColumn
    Friend WithEvents DataColumn87 As DataColumn
End Class
