Imports Belbenix.WC_ClassCollections
Imports Belbenix.WC_SysSettings
Imports Belbenix.WC_Enums
Imports Belbenix.WC_Global
Imports Belbenix.WC_CoreBelbenix

Partial Class frmProfileChangeRequests
    Inherits WC_WindowsForm

    Public WithEvents chkAllRequests As CheckBox
End Class
