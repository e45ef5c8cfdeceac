Imports System.Windows.Controls
Imports BeltaNo
Imports SAPBusinessObjects.WPF.Viewer


Partial Public Class ucReportViewer

    '''<summary>
    '''lblInitializing Control
    '''</summary>
    Friend WithEvents lblInitializing As Global.BeltaNo.WC_Label

    '''<summary>
    '''grdParameters Control
    '''</summary>
    Friend WithEvents grdParameters As Global.System.Windows.Controls.Grid

    '''<summary>
    '''imgInfo Control
    '''</summary>
    Friend WithEvents imgInfo As Global.System.Windows.Controls.Image

    '''<summary>
    '''imgHelp Control
    '''</summary>
    Friend WithEvents imgHelp As Global.System.Windows.Controls.Image

    '''<summary>
    '''lsvParameters Control
    '''</summary>
    Friend WithEvents lsvParameters As Global.BeltaNo.WC_ListView

    '''<summary>
    '''colParamNameColumn Control
    '''</summary>
    Friend WithEvents colParamNameColumn As Global.System.Windows.Controls.GridViewColumn

    '''<summary>
    '''colProposedValuesColumn Control
    '''</summary>
    Friend WithEvents colProposedValuesColumn As Global.System.Windows.Controls.GridViewColumn

    '''<summary>
    '''colAddRemoveButtonColumn Control
    '''</summary>
    Friend WithEvents colAddRemoveButtonColumn As Global.System.Windows.Controls.GridViewColumn

    '''<summary>
    '''colCurrentValuesColumn Control
    '''</summary>
    Friend WithEvents colCurrentValuesColumn As Global.System.Windows.Controls.GridViewColumn

    '''<summary>
    '''chkHasJobID Control
    '''</summary>
    Friend WithEvents chkHasJobID As Global.BeltaNo.WC_CheckBox

    '''<summary>
    '''lblJobSchedulerNoLicenseMessage Control
    '''</summary>
    Friend WithEvents lblJobSchedulerNoLicenseMessage As Global.BeltaNo.WC_Label

    '''<summary>
    '''lblJobSchedulerMessage Control
    '''</summary>
    Friend WithEvents lblJobSchedulerMessage As Global.BeltaNo.WC_Label

    '''<summary>
    '''btnProfileLookup Control
    '''</summary>
    Friend WithEvents btnProfileLookup As Global.BeltaNo.WC_Button

    '''<summary>
    '''btnAcceptParaneters Control
    '''</summary>
    Friend WithEvents btnAcceptParaneters As Global.BeltaNo.WC_Button

    '''<summary>
    '''grdReportViewer Control
    '''</summary>
    Friend WithEvents grdReportViewer As Global.System.Windows.Controls.Grid

    '''<summary>
    '''lnkPrintReport Control
    '''</summary>
    Friend WithEvents lnkPrintReport As Global.BeltaNo.WC_LinkButton

    '''<summary>
    '''lnkRefreshReport Control
    '''</summary>
    Friend WithEvents lnkRefreshReport As Global.BeltaNo.WC_LinkButton

    '''<summary>
    '''lnkSendReport Control
    '''</summary>
    Friend WithEvents lnkSendReport As Global.BeltaNo.WC_LinkButton

    '''<summary>
    '''lnkScheduleReport Control
    '''</summary>
    Friend WithEvents lnkScheduleReport As Global.BeltaNo.WC_LinkButton

    '''<summary>
    '''crReportViewer Control
    '''</summary>
    Friend WithEvents crReportViewer As Global.SAPBusinessObjects.WPF.Viewer.CrystalReportsViewer
End Class
