' Declares the controls for this designer-generated partial form class, namely two date pickers
' with a label between them, the layout panels and plain panels, and adds a private list field.
' WithEvents lets handlers elsewhere in the class attach to these controls through Handles
' clauses.
Imports Xceed.Grid
Imports BelreNo
Imports CapwizDTO = SyvaLio.CapWiz
Imports SyvaLio

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCapWizData
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dteDownloadUpdatedMinDate As DateTimePicker
    Friend WithEvents lblDownloadRangeTo As Label
    Friend WithEvents dteDownloadUpdatedMaxDate As DateTimePicker
    Friend WithEvents pnlUpdateCapWizDates As FlowLayoutPanel
    Friend WithEvents pnlUpdateCapWizUpdate As FlowLayoutPanel
    Friend WithEvents tblUpdateCapWizProfiles As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel

    ''' <summary>
    ''' ArrayList is untyped, so items read from it must be cast. The field stays Nothing until code
    ''' assigns it.
    ''' </summary>
    Private mary_ProfileIDs As ArrayList

    ' local version of viewmodel to aid in transition of logic

End Class
