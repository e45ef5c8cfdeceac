' Designer-generated half of a partial form that declares date pickers for an updated-date range,
' the layout panels that hold them, and a private list field.
Imports SyvaLio
Imports BelreNo
Imports Belbenix_ConstantContact
Imports ElsaRo
Imports BelreNo.WC_Exceptions
Imports SyvaLio.WC_WebAPIClients
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCQRollCallData
    Inherits Belbenix.WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach automatically when the designer
    ''' assigns these controls.
    ''' </summary>
    Friend WithEvents dteDownloadUpdatedMinDate As DateTimePicker
    Friend WithEvents lblDownloadRangeTo As Label
    Friend WithEvents dteDownloadUpdatedMaxDate As DateTimePicker
    Friend WithEvents pnlUpdateCapWizDates As FlowLayoutPanel
    Friend WithEvents pnlUpdateCapWizUpdate As FlowLayoutPanel
    Friend WithEvents tblUpdateCapWizProfiles As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel

  ''' <summary>
  ''' A non-generic ArrayList stores items as Object, so each element must be cast when read.
  ''' </summary>
  Private mary_ProfileIDs As ArrayList

End Class
