' A Windows Forms front end that drives one WC_ExcelImportViewModel: each control handler writes
' the user's choice into the view model or calls one of its commands, and RefreshFromViewModel
' then copies the view model's state back onto the labels, links, radio buttons, import button,
' progress bar and message list. Those controls are only redrawn from the view model, so whatever
' they showed before is overwritten on each refresh. Loading applies form defaults and initializes
' the view model before the first refresh. The view model's PropertyChanged and ConversionComplete
' events are moved onto the UI thread before they touch controls. The import starts only while the
' view model reports it is ready to convert.
Imports System.ComponentModel
Imports ElsaRo

''' <summary>
''' Import Profile Data From Excel (Admin menu): the Windows Forms face of the spreadsheet import. The import itself is the
''' same as the WPF screen's: WC_ExcelImportViewModel over the conversion manager (file check, pre-validation, profile ID
''' handling, merge or overwrite, conversion on a background worker with progress and messages). The form shows the view
''' model's texts and flags again whenever it reports a change.
''' </summary>
Public Class frmExcelImport
    Inherits WC_WindowsForm

    ''' <summary>
    ''' WithEvents lets the Handles clauses below hook the view model's PropertyChanged and
    ''' ConversionComplete events; the one instance lives as long as the form.
    ''' </summary>
    Private WithEvents mobj_ViewModel As New WC_ExcelImportViewModel

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        ' This must run before RefreshFromViewModel, which reads the view model's texts and flags.
        mobj_ViewModel.InitializeViewModel()
        RefreshFromViewModel()
    End Sub

    Private Sub mobj_ViewModel_PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles mobj_ViewModel.PropertyChanged
        ' Events can still arrive after the form has closed, and calling BeginInvoke on a disposed
        ' form or touching its controls raises an exception.
        If Me.IsDisposed Then Exit Sub
        If Me.InvokeRequired Then
            ' When the event is raised off the UI thread, for example by the background
            ' conversion, the redraw is queued with BeginInvoke so the raising thread does not
            ' wait for the UI.
            Me.BeginInvoke(New MethodInvoker(AddressOf RefreshFromViewModel))
        Else
            RefreshFromViewModel()
        End If
    End Sub

    Private Sub mobj_ViewModel_ConversionComplete() Handles mobj_ViewModel.ConversionComplete
        If Me.IsDisposed Then Exit Sub
        If Me.InvokeRequired Then
            ' The completion notice is queued the same way, so the message box opens on the UI
            ' thread without blocking the thread that raised the event.
            Me.BeginInvoke(New MethodInvoker(AddressOf ShowConversionComplete))
        Else
            ShowConversionComplete()
        End If
    End Sub

    Private Sub ShowConversionComplete()
        ' The form redraws first so the final progress and messages are on screen behind the
        ' message box.
        RefreshFromViewModel()
        MessageBox.Show("The Excel import has finished.", "Import Profile Data From Excel", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Shows the view model's current texts, status flags, progress and messages.
    ''' </summary>
    Private Sub RefreshFromViewModel()
        lblExcelFile.Text = mobj_ViewModel.Setting_ExcelFileText
        lnkExcelFile.Text = mobj_ViewModel.Setting_ExcelFileLinkText
        lnkValidation.Text = mobj_ViewModel.Setting_ExcelFileValidationLinkText
        lnkValidation.Visible = mobj_ViewModel.HasPreValidationMessages
        lblProfileID.Text = mobj_ViewModel.Setting_ProfileIDText
        rdoAutoGenerate.Checked = mobj_ViewModel.ProfileIDHandling_AutoGenerate
        rdoCustomID.Checked = mobj_ViewModel.ProfileIDHandling_CustomID
        rdoProvidedInExcel.Checked = mobj_ViewModel.ProfileIDHandling_ProvidedInExcel
        rdoTestMode.Checked = mobj_ViewModel.ProfileIDHandling_TestMode
        lblMergeOption.Text = mobj_ViewModel.Setting_MergeOptionText
        lnkMergeOption.Text = mobj_ViewModel.Setting_MergeOptionLinkText
        cmdImport.Enabled = mobj_ViewModel.Status_ReadyToConvert
        ' ProgressBar.Value throws for a value outside Minimum..Maximum, so the percentage is
        ' clamped: with a range of 0..100, 105 becomes 100 and -3 becomes 0.
        pbProgress.Value = Math.Max(pbProgress.Minimum, Math.Min(pbProgress.Maximum, mobj_ViewModel.ProgressPercent))
        lblProgress.Text = mobj_ViewModel.ProgressPercentMessage & "  " & mobj_ViewModel.ProgressMessage
        ' Only the counts are compared: the list is cleared and refilled when a message is added
        ' or removed, and left as it is when the counts match, so it is not rebuilt on every
        ' progress change.
        If lstMessages.Items.Count <> mobj_ViewModel.ConversionMessages.Count Then
            lstMessages.Items.Clear()
            For Each objMessage In mobj_ViewModel.ConversionMessages
                lstMessages.Items.Add(objMessage.Message.ToString)
            Next
        End If
    End Sub

    Private Sub lnkExcelFile_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkExcelFile.LinkClicked
        Using dlg As New OpenFileDialog
            dlg.Filter = "Excel files (*.xls;*.xlsx)|*.xls;*.xlsx|All files (*.*)|*.*"
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                ' A cancelled dialog leaves the previous path in the view model.
                mobj_ViewModel.ExcelFilePath = dlg.FileName
            End If
        End Using
        ' The redraw runs whether or not a file was chosen.
        RefreshFromViewModel()
    End Sub

    Private Sub lnkValidation_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkValidation.LinkClicked
        Dim sb As New System.Text.StringBuilder
        For Each objMessage In mobj_ViewModel.PreValidationMessages
            sb.AppendLine(objMessage.Message)
        Next
        MessageBox.Show(sb.ToString, "Validation Messages", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub rdoProfileIDHandling_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAutoGenerate.Click, rdoCustomID.Click, rdoProvidedInExcel.Click, rdoTestMode.Click
        If sender Is rdoAutoGenerate Then
            mobj_ViewModel.ProfileIDHandling_AutoGenerate = True
        ElseIf sender Is rdoCustomID Then
            mobj_ViewModel.ProfileIDHandling_CustomID = True
            ' The starting ID is read from the spin box when the button is clicked; later edits
            ' reach the view model through numStartingProfileID_ValueChanged.
            mobj_ViewModel.StartingProfileID = CInt(numStartingProfileID.Value)
        ElseIf sender Is rdoProvidedInExcel Then
            mobj_ViewModel.ProfileIDHandling_ProvidedInExcel = True
        Else
            mobj_ViewModel.ProfileIDHandling_TestMode = True
            mobj_ViewModel.TestProfileIDs = txtTestProfileIDs.Text
        End If
        ' TestMode is set on every click and is true only when the test-mode button is the checked
        ' one, so choosing another mode clears it.
        mobj_ViewModel.TestMode = rdoTestMode.Checked
        RefreshFromViewModel()
    End Sub

    Private Sub numStartingProfileID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numStartingProfileID.ValueChanged
        ' Changes are ignored unless custom IDs are chosen, so the spin box has no effect in the
        ' other modes.
        If rdoCustomID.Checked Then mobj_ViewModel.StartingProfileID = CInt(numStartingProfileID.Value)
    End Sub

    Private Sub txtTestProfileIDs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTestProfileIDs.Leave
        ' Test IDs are sent when focus leaves the box rather than on each keystroke, and only in
        ' test mode.
        If rdoTestMode.Checked Then mobj_ViewModel.TestProfileIDs = txtTestProfileIDs.Text
    End Sub

    Private Sub lnkMergeOption_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkMergeOption.LinkClicked
        mobj_ViewModel.ToggleMergeOption()
        RefreshFromViewModel()
    End Sub

    Private Sub lnkCreateTemplate_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkCreateTemplate.LinkClicked
        mobj_ViewModel.CreateExcelTemplate()
    End Sub

    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' The ready check is repeated here, so a click never starts a conversion that the view
        ' model does not report as ready.
        If mobj_ViewModel.Status_ReadyToConvert = False Then Exit Sub
        mobj_ViewModel.DoConversionCommand()
        ' The form redraws at once for the button state and progress; later updates come through
        ' the view model's events.
        RefreshFromViewModel()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
