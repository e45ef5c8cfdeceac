<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcelImport
    Inherits WC_WindowsForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblExcelFile As System.Windows.Forms.Label
    Friend WithEvents lnkExcelFile As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkValidation As System.Windows.Forms.LinkLabel
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents rdoAutoGenerate As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCustomID As System.Windows.Forms.RadioButton
    Friend WithEvents numStartingProfileID As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoProvidedInExcel As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTestMode As System.Windows.Forms.RadioButton
    Friend WithEvents txtTestProfileIDs As System.Windows.Forms.TextBox
    Friend WithEvents lblMergeOption As System.Windows.Forms.Label
    Friend WithEvents lnkMergeOption As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCreateTemplate As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lstMessages As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblExcelFile = New System.Windows.Forms.Label()
        Me.lnkExcelFile = New System.Windows.Forms.LinkLabel()
        Me.lnkValidation = New System.Windows.Forms.LinkLabel()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.rdoAutoGenerate = New System.Windows.Forms.RadioButton()
        Me.rdoCustomID = New System.Windows.Forms.RadioButton()
        Me.numStartingProfileID = New System.Windows.Forms.NumericUpDown()
        Me.rdoProvidedInExcel = New System.Windows.Forms.RadioButton()
        Me.rdoTestMode = New System.Windows.Forms.RadioButton()
        Me.txtTestProfileIDs = New System.Windows.Forms.TextBox()
        Me.lblMergeOption = New System.Windows.Forms.Label()
        Me.lnkMergeOption = New System.Windows.Forms.LinkLabel()
        Me.lnkCreateTemplate = New System.Windows.Forms.LinkLabel()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lstMessages = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        Me.lblExcelFile.Location = New System.Drawing.Point(12, 12)
        Me.lblExcelFile.Size = New System.Drawing.Size(560, 20)
        Me.lblExcelFile.Name = "lblExcelFile"
        Me.lnkExcelFile.Location = New System.Drawing.Point(12, 34)
        Me.lnkExcelFile.Size = New System.Drawing.Size(270, 20)
        Me.lnkExcelFile.Name = "lnkExcelFile"
        Me.lnkValidation.Location = New System.Drawing.Point(290, 34)
        Me.lnkValidation.Size = New System.Drawing.Size(270, 20)
        Me.lnkValidation.Name = "lnkValidation"
        Me.lblProfileID.Location = New System.Drawing.Point(12, 64)
        Me.lblProfileID.Size = New System.Drawing.Size(560, 34)
        Me.lblProfileID.Name = "lblProfileID"
        Me.rdoAutoGenerate.Location = New System.Drawing.Point(12, 100)
        Me.rdoAutoGenerate.Size = New System.Drawing.Size(200, 20)
        Me.rdoAutoGenerate.Name = "rdoAutoGenerate"
        Me.rdoAutoGenerate.Text = "Generate Profile IDs"
        Me.rdoCustomID.Location = New System.Drawing.Point(12, 122)
        Me.rdoCustomID.Size = New System.Drawing.Size(200, 20)
        Me.rdoCustomID.Name = "rdoCustomID"
        Me.rdoCustomID.Text = "Generate, starting with"
        Me.numStartingProfileID.Location = New System.Drawing.Point(220, 122)
        Me.numStartingProfileID.Size = New System.Drawing.Size(100, 20)
        Me.numStartingProfileID.Name = "numStartingProfileID"
        Me.rdoProvidedInExcel.Location = New System.Drawing.Point(12, 144)
        Me.rdoProvidedInExcel.Size = New System.Drawing.Size(200, 20)
        Me.rdoProvidedInExcel.Name = "rdoProvidedInExcel"
        Me.rdoProvidedInExcel.Text = "Profile IDs are in the file"
        Me.rdoTestMode.Location = New System.Drawing.Point(12, 166)
        Me.rdoTestMode.Size = New System.Drawing.Size(200, 20)
        Me.rdoTestMode.Name = "rdoTestMode"
        Me.rdoTestMode.Text = "Test with these Profile IDs"
        Me.txtTestProfileIDs.Location = New System.Drawing.Point(220, 166)
        Me.txtTestProfileIDs.Size = New System.Drawing.Size(350, 20)
        Me.txtTestProfileIDs.Name = "txtTestProfileIDs"
        Me.lblMergeOption.Location = New System.Drawing.Point(12, 196)
        Me.lblMergeOption.Size = New System.Drawing.Size(560, 20)
        Me.lblMergeOption.Name = "lblMergeOption"
        Me.lnkMergeOption.Location = New System.Drawing.Point(12, 218)
        Me.lnkMergeOption.Size = New System.Drawing.Size(560, 20)
        Me.lnkMergeOption.Name = "lnkMergeOption"
        Me.lnkCreateTemplate.Location = New System.Drawing.Point(12, 242)
        Me.lnkCreateTemplate.Size = New System.Drawing.Size(300, 20)
        Me.lnkCreateTemplate.Name = "lnkCreateTemplate"
        Me.lnkCreateTemplate.Text = "Create an Excel template"
        Me.cmdImport.Location = New System.Drawing.Point(416, 270)
        Me.cmdImport.Size = New System.Drawing.Size(75, 25)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Text = "Import"
        Me.cmdClose.Location = New System.Drawing.Point(497, 270)
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "Close"
        Me.pbProgress.Location = New System.Drawing.Point(12, 305)
        Me.pbProgress.Size = New System.Drawing.Size(560, 20)
        Me.pbProgress.Name = "pbProgress"
        Me.lblProgress.Location = New System.Drawing.Point(12, 330)
        Me.lblProgress.Size = New System.Drawing.Size(560, 20)
        Me.lblProgress.Name = "lblProgress"
        Me.lstMessages.Location = New System.Drawing.Point(12, 355)
        Me.lstMessages.Size = New System.Drawing.Size(560, 160)
        Me.lstMessages.Name = "lstMessages"
        Me.numStartingProfileID.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numStartingProfileID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStartingProfileID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ClientSize = New System.Drawing.Size(584, 527)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblExcelFile, Me.lnkExcelFile, Me.lnkValidation, Me.lblProfileID, Me.rdoAutoGenerate, Me.rdoCustomID, Me.numStartingProfileID, Me.rdoProvidedInExcel, Me.rdoTestMode, Me.txtTestProfileIDs, Me.lblMergeOption, Me.lnkMergeOption, Me.lnkCreateTemplate, Me.cmdImport, Me.cmdClose, Me.pbProgress, Me.lblProgress, Me.lstMessages})
        Me.Name = "frmExcelImport"
        Me.Text = "Import Profile Data From Excel"
        Me.ResumeLayout(False)
    End Sub

End Class
