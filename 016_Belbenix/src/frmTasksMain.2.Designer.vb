Partial Class frmTasksMain
    Inherits WC_WindowsForm

    Friend WithEvents lnkInitialRequest As System.Windows.Forms.LinkLabel
    Friend WithEvents chkAddClosedTaskSurvey As System.Windows.Forms.CheckBox
    Friend WithEvents gbClosedTaskSurvey As System.Windows.Forms.GroupBox
    Friend WithEvents txtClosedSurveyResponse As System.Windows.Forms.TextBox
    Friend WithEvents dtClosedSurveyResponseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ddSalesOpportunity As System.Windows.Forms.ComboBox
    Friend WithEvents lnkOpenFile As System.Windows.Forms.LinkLabel
    Friend WithEvents chkPhoneCall As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents chkFirstTimeResolution As System.Windows.Forms.CheckBox
    Friend WithEvents chkDidNotRespond As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoHowTo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoError As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTechnical As System.Windows.Forms.RadioButton
    Friend WithEvents ddProfileContact As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkFYIOnly As System.Windows.Forms.CheckBox
    Friend WithEvents txtLevelOfEffort As System.Windows.Forms.TextBox
    Friend WithEvents txtSeverity As System.Windows.Forms.TextBox
    Friend WithEvents txtImpact As System.Windows.Forms.TextBox
    Friend WithEvents lnkAddWebContentDocument As System.Windows.Forms.LinkLabel
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
End Class
