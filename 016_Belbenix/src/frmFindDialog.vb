''' <summary>Finds text in the text box TextBoxObject (a TextBox or RichTextBox), selecting each match in turn from the caret on.</summary>
Public Class frmFindDialog
    Inherits WC_WindowsForm

    Public Property TextBoxObject As TextBoxBase = Nothing

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This keeps the dialog above other windows, including the form that owns the text box.
        Me.TopMost = True
        If TextBoxObject IsNot Nothing AndAlso TextBoxObject.SelectionLength > 0 Then txtFind.Text = TextBoxObject.SelectedText
        Me.AcceptButton = cmdFindNext
    End Sub

    Private Sub cmdFindNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFindNext.Click
        If TextBoxObject Is Nothing OrElse txtFind.Text = "" Then Exit Sub
        Dim comparison As StringComparison = If(chkMatchCase.Checked, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        ' Searching from the end of the current selection moves past the last match, so pressing
        ' Find Next again steps through the matches.
        Dim iStart As Integer = TextBoxObject.SelectionStart + TextBoxObject.SelectionLength
        Dim iFound As Integer = -1
        ' The search from the caret is skipped at the end of the text, and when nothing is found
        ' from the caret on it wraps to the start. For example, in "abcabc" with the second "abc"
        ' selected, iStart is 6, which equals the length, so the search restarts at 0 and selects
        ' the first match.
        If iStart < TextBoxObject.Text.Length Then iFound = TextBoxObject.Text.IndexOf(txtFind.Text, iStart, comparison)
        If iFound < 0 Then iFound = TextBoxObject.Text.IndexOf(txtFind.Text, 0, comparison)
        If iFound < 0 Then
            MessageBox.Show("""" & txtFind.Text & """ was not found.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        TextBoxObject.Select(iFound, txtFind.Text.Length)
        TextBoxObject.ScrollToCaret()
        TextBoxObject.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
