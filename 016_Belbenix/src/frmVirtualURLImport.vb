' Reads a chosen text file line by line and inserts one virtual URL record for each usable line,
' for the entity picked in ddEntity. It counts imported and skipped lines for a closing message.
' Load fills ddEntity, and Browse only fills txtFileName, which Import checks before reading.
' Exceptions during load or import go through RecordError, which logs them and shows the message.
Imports BelreNo

''' <summary>
''' Imports virtual URLs from a text file (comma separated: virtual path, actual path; one URL a line)
''' for the chosen entity, as frmVirtualURLs saves them one by one (IG_VirtualURLs.InsertVirtualURLs,
''' both paths made valid with GetValidVirtualURL). frmVirtualURLs reloads its list afterwards.
''' </summary>
Public Class frmVirtualURLImport

    Private Sub frmVirtualURLImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmSetup As New FormSetUp
            frmSetup.ApplyDefaults(Me)
            Dim mDataLayer As New IG_Entity
            Call mDataLayer.DataBindDropDownListToEntityTable(ddEntity)
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Text files (*.csv;*.txt)|*.csv;*.txt|All files (*.*)|*.*"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = dlg.FileName
        End If
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' The path is trimmed the same way here and in ReadAllLines, so a path with surrounding
        ' spaces is checked and read as the same file.
        If txtFileName.Text.Trim = "" OrElse Not IO.File.Exists(txtFileName.Text.Trim) Then
            MessageBox.Show("Please select the file to import.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim lint_Imported As Integer = 0
        Dim lint_Skipped As Integer = 0
        Try
            For Each lstr_Line As String In IO.File.ReadAllLines(txtFileName.Text.Trim)
                ' Only fields 0 and 1 are used, so extra fields are ignored. For example, the line
                ' "/old, /new ,x" gives the paths /old and /new.
                Dim lstr_Fields() As String = lstr_Line.Split(","c)
                ' Lines with fewer than two fields or a blank path, including empty lines, are
                ' counted as skipped and do not stop the import.
                If lstr_Fields.Length < 2 OrElse lstr_Fields(0).Trim = "" OrElse lstr_Fields(1).Trim = "" Then
                    lint_Skipped += 1
                    Continue For
                End If
                Dim mDataLayer As New IG_VirtualURLs
                ' Spaces are trimmed before double quotes, so a field written as "/a" surrounded
                ' by spaces becomes /a.
                mDataLayer.VirtualPath = mDataLayer.GetValidVirtualURL(lstr_Fields(0).Trim.Trim(""""c))
                mDataLayer.ActualPath = mDataLayer.GetValidVirtualURL(lstr_Fields(1).Trim.Trim(""""c))
                ' An exception on any line ends the loop in the catch. Rows inserted before it
                ' remain, and no summary message is shown.
                mDataLayer.EntityID = CInt(ddEntity.SelectedValue)
                mDataLayer.Issue301Redirect = If(chk301.Checked, 1, 0)
                mDataLayer.StandardVirtualURL = 0
                mDataLayer.InsertVirtualURLs()
                lint_Imported += 1
            Next
            MessageBox.Show(lint_Imported.ToString & " virtual url(s) imported, " & lint_Skipped.ToString & " line(s) skipped.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub RecordError(ByVal ex As Exception)
        Dim logError As New IG_Error
        ' The date is stored as text in the current culture's format.
        logError.ErrorDate = System.DateTime.Now.ToString
        logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
        logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        logError.StackTrace = ex.StackTrace
        logError.ErrorMessage = ex.Message
        ' InnerException is set only when one exists; otherwise it keeps IG_Error's default.
        If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
        logError.FormName = Me.Name
        logError.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
