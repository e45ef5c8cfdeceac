<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboardWebBrowser
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.wbWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.mnuMemberJoins = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripMemberJoinHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripMemberJoinWorkWithProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberJoinViewProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberJoinExportProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberJoinEmailProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberJoinMapProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripMemberJoinRunJoinReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMemberDrops = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripMemberDropHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripMemberDropWorkWithProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberDropViewProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberDropExportProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberDropEmailProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberDropMapProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripMemberDropRunDropReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMemberSegmentation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripMemberSegmentationHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripMemberSegmentationWorkWithProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberSegmentationViewProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberSegmentationExportProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberSegmentationEmailProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMemberSegmentationMapProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripMemberSegmentationRunSegmentationReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReceivablesSummary = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripReceivablesSummaryHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripReceivablesSummaryWorkWithProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryViewProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryExportProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryEmailProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryMapProfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripReceivablesSummaryViewInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryPrintInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryPrintInvoicesPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryPrintInvoicesPrintDirectly = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstripReceivablesSummaryRunReceivablesReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.progStatus = New System.Windows.Forms.ProgressBar()
        Me.mnuMemberJoins.SuspendLayout()
        Me.mnuMemberDrops.SuspendLayout()
        Me.mnuMemberSegmentation.SuspendLayout()
        Me.mnuReceivablesSummary.SuspendLayout()
        Me.SuspendLayout()
        '
        'wbWebBrowser
        '
        Me.wbWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbWebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.wbWebBrowser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.wbWebBrowser.MinimumSize = New System.Drawing.Size(27, 22)
        Me.wbWebBrowser.Name = "wbWebBrowser"
        Me.wbWebBrowser.Size = New System.Drawing.Size(706, 622)
        Me.wbWebBrowser.TabIndex = 0
        '
        'mnuMemberJoins
        '
        Me.mnuMemberJoins.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripMemberJoinHeader, Me.ToolStripSeparator8, Me.toolstripMemberJoinWorkWithProfiles, Me.toolstripMemberJoinViewProfiles, Me.toolstripMemberJoinExportProfiles, Me.toolstripMemberJoinEmailProfiles, Me.toolstripMemberJoinMapProfiles, Me.ToolStripSeparator1, Me.toolstripMemberJoinRunJoinReport})
        Me.mnuMemberJoins.Name = "mnuMemberJoins"
        Me.mnuMemberJoins.Size = New System.Drawing.Size(193, 170)
        '
        'toolstripMemberJoinHeader
        '
        Me.toolstripMemberJoinHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.toolstripMemberJoinHeader.Name = "toolstripMemberJoinHeader"
        Me.toolstripMemberJoinHeader.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinHeader.Text = "Member Join Actions"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(189, 6)
        '
        'toolstripMemberJoinWorkWithProfiles
        '
        Me.toolstripMemberJoinWorkWithProfiles.Name = "toolstripMemberJoinWorkWithProfiles"
        Me.toolstripMemberJoinWorkWithProfiles.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinWorkWithProfiles.Text = "Work with Profiles"
        '
        'toolstripMemberJoinViewProfiles
        '
        Me.toolstripMemberJoinViewProfiles.Name = "toolstripMemberJoinViewProfiles"
        Me.toolstripMemberJoinViewProfiles.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinViewProfiles.Text = "Open Profiles"
        '
        'toolstripMemberJoinExportProfiles
        '
        Me.toolstripMemberJoinExportProfiles.Name = "toolstripMemberJoinExportProfiles"
        Me.toolstripMemberJoinExportProfiles.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinExportProfiles.Text = "Export Profiles"
        '
        'toolstripMemberJoinEmailProfiles
        '
        Me.toolstripMemberJoinEmailProfiles.Name = "toolstripMemberJoinEmailProfiles"
        Me.toolstripMemberJoinEmailProfiles.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinEmailProfiles.Text = "Email Profiles"
        '
        'toolstripMemberJoinMapProfiles
        '
        Me.toolstripMemberJoinMapProfiles.Name = "toolstripMemberJoinMapProfiles"
        Me.toolstripMemberJoinMapProfiles.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinMapProfiles.Text = "Map Profiles"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'toolstripMemberJoinRunJoinReport
        '
        Me.toolstripMemberJoinRunJoinReport.Name = "toolstripMemberJoinRunJoinReport"
        Me.toolstripMemberJoinRunJoinReport.Size = New System.Drawing.Size(192, 22)
        Me.toolstripMemberJoinRunJoinReport.Text = "Run Join Report"
        '
        'mnuMemberDrops
        '
        Me.mnuMemberDrops.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripMemberDropHeader, Me.ToolStripSeparator7, Me.toolstripMemberDropWorkWithProfiles, Me.toolstripMemberDropViewProfiles, Me.toolstripMemberDropExportProfiles, Me.toolstripMemberDropEmailProfiles, Me.toolstripMemberDropMapProfiles, Me.ToolStripSeparator2, Me.toolstripMemberDropRunDropReport})
        Me.mnuMemberDrops.Name = "mnuMemberJoins"
        Me.mnuMemberDrops.Size = New System.Drawing.Size(197, 170)
        '
        'toolstripMemberDropHeader
        '
        Me.toolstripMemberDropHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.toolstripMemberDropHeader.Name = "toolstripMemberDropHeader"
        Me.toolstripMemberDropHeader.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropHeader.Text = "Member Drop Actions"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(193, 6)
        '
        'toolstripMemberDropWorkWithProfiles
        '
        Me.toolstripMemberDropWorkWithProfiles.Name = "toolstripMemberDropWorkWithProfiles"
        Me.toolstripMemberDropWorkWithProfiles.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropWorkWithProfiles.Text = "Work with Profiles"
        '
        'toolstripMemberDropViewProfiles
        '
        Me.toolstripMemberDropViewProfiles.Name = "toolstripMemberDropViewProfiles"
        Me.toolstripMemberDropViewProfiles.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropViewProfiles.Text = "Open Profiles"
        '
        'toolstripMemberDropExportProfiles
        '
        Me.toolstripMemberDropExportProfiles.Name = "toolstripMemberDropExportProfiles"
        Me.toolstripMemberDropExportProfiles.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropExportProfiles.Text = "Export Profiles"
        '
        'toolstripMemberDropEmailProfiles
        '
        Me.toolstripMemberDropEmailProfiles.Name = "toolstripMemberDropEmailProfiles"
        Me.toolstripMemberDropEmailProfiles.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropEmailProfiles.Text = "Email Profiles"
        '
        'toolstripMemberDropMapProfiles
        '
        Me.toolstripMemberDropMapProfiles.Name = "toolstripMemberDropMapProfiles"
        Me.toolstripMemberDropMapProfiles.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropMapProfiles.Text = "Map Profiles"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'toolstripMemberDropRunDropReport
        '
        Me.toolstripMemberDropRunDropReport.Name = "toolstripMemberDropRunDropReport"
        Me.toolstripMemberDropRunDropReport.Size = New System.Drawing.Size(196, 22)
        Me.toolstripMemberDropRunDropReport.Text = "Run Drop Report"
        '
        'mnuMemberSegmentation
        '
        Me.mnuMemberSegmentation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripMemberSegmentationHeader, Me.ToolStripSeparator6, Me.toolstripMemberSegmentationWorkWithProfiles, Me.toolstripMemberSegmentationViewProfiles, Me.toolstripMemberSegmentationExportProfiles, Me.toolstripMemberSegmentationEmailProfiles, Me.toolstripMemberSegmentationMapProfiles, Me.ToolStripSeparator3, Me.toolstripMemberSegmentationRunSegmentationReport})
        Me.mnuMemberSegmentation.Name = "mnuMemberJoins"
        Me.mnuMemberSegmentation.Size = New System.Drawing.Size(250, 170)
        '
        'toolstripMemberSegmentationHeader
        '
        Me.toolstripMemberSegmentationHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.toolstripMemberSegmentationHeader.Name = "toolstripMemberSegmentationHeader"
        Me.toolstripMemberSegmentationHeader.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationHeader.Text = "Member Segmentation Actions"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(246, 6)
        '
        'toolstripMemberSegmentationWorkWithProfiles
        '
        Me.toolstripMemberSegmentationWorkWithProfiles.Name = "toolstripMemberSegmentationWorkWithProfiles"
        Me.toolstripMemberSegmentationWorkWithProfiles.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationWorkWithProfiles.Text = "Work with Profiles"
        '
        'toolstripMemberSegmentationViewProfiles
        '
        Me.toolstripMemberSegmentationViewProfiles.Name = "toolstripMemberSegmentationViewProfiles"
        Me.toolstripMemberSegmentationViewProfiles.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationViewProfiles.Text = "Open Profiles"
        '
        'toolstripMemberSegmentationExportProfiles
        '
        Me.toolstripMemberSegmentationExportProfiles.Name = "toolstripMemberSegmentationExportProfiles"
        Me.toolstripMemberSegmentationExportProfiles.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationExportProfiles.Text = "Export Profiles"
        '
        'toolstripMemberSegmentationEmailProfiles
        '
        Me.toolstripMemberSegmentationEmailProfiles.Name = "toolstripMemberSegmentationEmailProfiles"
        Me.toolstripMemberSegmentationEmailProfiles.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationEmailProfiles.Text = "Email Profiles"
        '
        'toolstripMemberSegmentationMapProfiles
        '
        Me.toolstripMemberSegmentationMapProfiles.Name = "toolstripMemberSegmentationMapProfiles"
        Me.toolstripMemberSegmentationMapProfiles.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationMapProfiles.Text = "Map Profiles"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(246, 6)
        '
        'toolstripMemberSegmentationRunSegmentationReport
        '
        Me.toolstripMemberSegmentationRunSegmentationReport.Name = "toolstripMemberSegmentationRunSegmentationReport"
        Me.toolstripMemberSegmentationRunSegmentationReport.Size = New System.Drawing.Size(249, 22)
        Me.toolstripMemberSegmentationRunSegmentationReport.Text = "Run Segmentation Report"
        '
        'mnuReceivablesSummary
        '
        Me.mnuReceivablesSummary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripReceivablesSummaryHeader, Me.ToolStripSeparator5, Me.toolstripReceivablesSummaryWorkWithProfiles, Me.toolstripReceivablesSummaryViewProfiles, Me.toolstripReceivablesSummaryExportProfiles, Me.toolstripReceivablesSummaryEmailProfiles, Me.toolstripReceivablesSummaryMapProfiles, Me.ToolStripSeparator9, Me.toolstripReceivablesSummaryViewInvoices, Me.toolstripReceivablesSummaryPrintInvoices, Me.ToolStripSeparator4, Me.toolstripReceivablesSummaryRunReceivablesReport})
        Me.mnuReceivablesSummary.Name = "mnuMemberJoins"
        Me.mnuReceivablesSummary.Size = New System.Drawing.Size(246, 220)
        '
        'toolstripReceivablesSummaryHeader
        '
        Me.toolstripReceivablesSummaryHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.toolstripReceivablesSummaryHeader.Name = "toolstripReceivablesSummaryHeader"
        Me.toolstripReceivablesSummaryHeader.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryHeader.Text = "Receivables Summary Actions"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(242, 6)
        '
        'toolstripReceivablesSummaryWorkWithProfiles
        '
        Me.toolstripReceivablesSummaryWorkWithProfiles.Name = "toolstripReceivablesSummaryWorkWithProfiles"
        Me.toolstripReceivablesSummaryWorkWithProfiles.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryWorkWithProfiles.Text = "Work with Profiles"
        '
        'toolstripReceivablesSummaryViewProfiles
        '
        Me.toolstripReceivablesSummaryViewProfiles.Name = "toolstripReceivablesSummaryViewProfiles"
        Me.toolstripReceivablesSummaryViewProfiles.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryViewProfiles.Text = "Open Profiles"
        '
        'toolstripReceivablesSummaryExportProfiles
        '
        Me.toolstripReceivablesSummaryExportProfiles.Name = "toolstripReceivablesSummaryExportProfiles"
        Me.toolstripReceivablesSummaryExportProfiles.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryExportProfiles.Text = "Export Profiles"
        '
        'toolstripReceivablesSummaryEmailProfiles
        '
        Me.toolstripReceivablesSummaryEmailProfiles.Name = "toolstripReceivablesSummaryEmailProfiles"
        Me.toolstripReceivablesSummaryEmailProfiles.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryEmailProfiles.Text = "Email Profiles"
        '
        'toolstripReceivablesSummaryMapProfiles
        '
        Me.toolstripReceivablesSummaryMapProfiles.Name = "toolstripReceivablesSummaryMapProfiles"
        Me.toolstripReceivablesSummaryMapProfiles.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryMapProfiles.Text = "Map Profiles"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(242, 6)
        '
        'toolstripReceivablesSummaryViewInvoices
        '
        Me.toolstripReceivablesSummaryViewInvoices.Name = "toolstripReceivablesSummaryViewInvoices"
        Me.toolstripReceivablesSummaryViewInvoices.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryViewInvoices.Text = "Open Invoices"
        '
        'toolstripReceivablesSummaryPrintInvoices
        '
        Me.toolstripReceivablesSummaryPrintInvoices.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripReceivablesSummaryPrintInvoicesPreview, Me.toolstripReceivablesSummaryPrintInvoicesPrintDirectly})
        Me.toolstripReceivablesSummaryPrintInvoices.Name = "toolstripReceivablesSummaryPrintInvoices"
        Me.toolstripReceivablesSummaryPrintInvoices.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryPrintInvoices.Text = "Print Invoices"
        '
        'toolstripReceivablesSummaryPrintInvoicesPreview
        '
        Me.toolstripReceivablesSummaryPrintInvoicesPreview.Name = "toolstripReceivablesSummaryPrintInvoicesPreview"
        Me.toolstripReceivablesSummaryPrintInvoicesPreview.Size = New System.Drawing.Size(250, 22)
        Me.toolstripReceivablesSummaryPrintInvoicesPreview.Text = "Preview Invoices before printing"
        '
        'toolstripReceivablesSummaryPrintInvoicesPrintDirectly
        '
        Me.toolstripReceivablesSummaryPrintInvoicesPrintDirectly.Name = "toolstripReceivablesSummaryPrintInvoicesPrintDirectly"
        Me.toolstripReceivablesSummaryPrintInvoicesPrintDirectly.Size = New System.Drawing.Size(250, 22)
        Me.toolstripReceivablesSummaryPrintInvoicesPrintDirectly.Text = "Print Invoices without previewing"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(242, 6)
        '
        'toolstripReceivablesSummaryRunReceivablesReport
        '
        Me.toolstripReceivablesSummaryRunReceivablesReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripReceivablesSummaryRunReceivablesReportAgingSummary, Me.toolstripReceivablesSummaryRunReceivablesReportAgingDetails})
        Me.toolstripReceivablesSummaryRunReceivablesReport.Name = "toolstripReceivablesSummaryRunReceivablesReport"
        Me.toolstripReceivablesSummaryRunReceivablesReport.Size = New System.Drawing.Size(245, 22)
        Me.toolstripReceivablesSummaryRunReceivablesReport.Text = "Run Receivables Reports"
        '
        'toolstripReceivablesSummaryRunReceivablesReportAgingSummary
        '
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingSummary.Name = "toolstripReceivablesSummaryRunReceivablesReportAgingSummary"
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingSummary.Size = New System.Drawing.Size(160, 22)
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingSummary.Text = "Aging Summary"
        '
        'toolstripReceivablesSummaryRunReceivablesReportAgingDetails
        '
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingDetails.Name = "toolstripReceivablesSummaryRunReceivablesReportAgingDetails"
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingDetails.Size = New System.Drawing.Size(160, 22)
        Me.toolstripReceivablesSummaryRunReceivablesReportAgingDetails.Text = "Aging Details"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Window
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lblStatus.Location = New System.Drawing.Point(13, 9)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(63, 13)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Loading..."
        Me.lblStatus.Visible = False
        '
        'progStatus
        '
        Me.progStatus.BackColor = System.Drawing.SystemColors.Window
        Me.progStatus.Location = New System.Drawing.Point(16, 26)
        Me.progStatus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.progStatus.Name = "progStatus"
        Me.progStatus.Size = New System.Drawing.Size(214, 18)
        Me.progStatus.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.progStatus.TabIndex = 4
        Me.progStatus.Visible = False
        '
        'frmDashboardWebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(706, 622)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.progStatus)
        Me.Controls.Add(Me.wbWebBrowser)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmDashboardWebBrowser"
        Me.Text = "Dashboard"
        Me.mnuMemberJoins.ResumeLayout(False)
        Me.mnuMemberDrops.ResumeLayout(False)
        Me.mnuMemberSegmentation.ResumeLayout(False)
        Me.mnuReceivablesSummary.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wbWebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents mnuMemberJoins As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolstripMemberJoinWorkWithProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberJoinViewProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberJoinExportProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberJoinEmailProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberJoinMapProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripMemberJoinRunJoinReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMemberDrops As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolstripMemberDropWorkWithProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberDropViewProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberDropExportProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberDropEmailProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberDropMapProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripMemberDropRunDropReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMemberSegmentation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolstripMemberSegmentationWorkWithProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberSegmentationViewProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberSegmentationExportProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberSegmentationEmailProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberSegmentationMapProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripMemberSegmentationRunSegmentationReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReceivablesSummary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolstripReceivablesSummaryWorkWithProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryViewProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryExportProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryEmailProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryMapProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripReceivablesSummaryRunReceivablesReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMemberDropHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripMemberSegmentationHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripReceivablesSummaryHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripMemberJoinHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolstripReceivablesSummaryViewInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryRunReceivablesReportAgingSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryRunReceivablesReportAgingDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryPrintInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryPrintInvoicesPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripReceivablesSummaryPrintInvoicesPrintDirectly As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents progStatus As System.Windows.Forms.ProgressBar
End Class
