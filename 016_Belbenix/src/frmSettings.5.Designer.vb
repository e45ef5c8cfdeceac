Partial Class frmSettings
    Inherits Belbenix.WC_WindowsForm

    Friend WithEvents ddInformzContactType As System.Windows.Forms.ComboBox
    Friend WithEvents txtInformzUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents btnAddInformzAffCode As System.Windows.Forms.Button
    Friend WithEvents txtInformzPassword As System.Windows.Forms.TextBox
    Friend WithEvents lstInformzAffCodes As System.Windows.Forms.ListBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtInformzBrandId As System.Windows.Forms.TextBox
    Friend WithEvents ddInformzAffCodes As System.Windows.Forms.ComboBox
    Friend WithEvents cbInformzSyncRelatedProfiles As System.Windows.Forms.CheckBox
    Friend WithEvents tpMailChimp As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtETEntityID As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtETFTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtETFTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtETPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtETUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkMailChimpSyncMainContacts As System.Windows.Forms.CheckBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents ddMailChimpContactType As System.Windows.Forms.ComboBox
    Friend WithEvents txtMailChimpUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents btnAddMailChimpAffCode As System.Windows.Forms.Button
    Friend WithEvents txtMailChimpAPIKey As System.Windows.Forms.TextBox
    Friend WithEvents lstMailChimpAffCodes As System.Windows.Forms.ListBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents ddMailChimpAffCodes As System.Windows.Forms.ComboBox
    Friend WithEvents chkMailChimpSyncRelComProfiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkMailChimpNightlySync As System.Windows.Forms.CheckBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtMailChimpAutoSyncNotifyEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblAuditTrailDisabledOverlay As System.Windows.Forms.Label
End Class
