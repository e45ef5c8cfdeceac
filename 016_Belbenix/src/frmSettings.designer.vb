Partial Class frmSettings
    Inherits WC_WindowsForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cmdTaskOverdueFontColor As System.Windows.Forms.Button
    Friend WithEvents txtTaskOverdueFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskOverdueBackColor As System.Windows.Forms.TextBox
    Friend WithEvents cmdTaskOverdueBackColor As System.Windows.Forms.Button
    Friend WithEvents cmdTaskConfirmBackColor As System.Windows.Forms.Button
    Friend WithEvents cmdTaskConfirmFontColor As System.Windows.Forms.Button
    Friend WithEvents txtTaskConfirmFontColor As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskConfirmBackColor As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents daSettings As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tpFaxing As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFaxUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkFaxSignUp As System.Windows.Forms.LinkLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents chkprospectProtection As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents grpTPN As System.Windows.Forms.GroupBox
    Friend WithEvents lnkTPN As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTPNVendorCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAmex As System.Windows.Forms.CheckBox
    Friend WithEvents chkMasterCard As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiscover As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisa As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmailDefault As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents txtTPNEncryptionKey As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAuditInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditAdjustment As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditProfile As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditPayment As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditTasks As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditSalesOpportunity As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditBilling As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditAffiliations As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuditEventRegistration As System.Windows.Forms.CheckBox
    Friend WithEvents txtTPNPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtQBApplicationDirectory As System.Windows.Forms.TextBox
    Friend WithEvents txtQBCompanyFile As System.Windows.Forms.TextBox
End Class
