' A Windows form that encodes or decodes the text in a source box as HTML, XML or URL text and
' writes the result to an output box. Loading applies form defaults and selects the first entry of
' both drop-downs; the run button then branches on the two selected indexes. Both handlers record
' any exception through IG_Error with user, database and form name, then show its message.
Imports System.Web
Imports BelreNo

Public Class frmEncode
    Inherits WC_WindowsForm

    Private Sub frmEncode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objFormSetUp As New FormSetUp
            objFormSetUp.ApplyDefaults(Me)
            ' Index 0 means HTML in the source-type list and Encode in the direction list,
            ' matching the Case comments in cmdRun_Click.
            ddSourceType.SelectedIndex = 0
            ddEncodeDecode.SelectedIndex = 0
        Catch exp As Exception
            Dim objError As New IG_Error
            ' The date is stored as text in the current culture's format.
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = exp.StackTrace
            objError.ErrorMessage = exp.Message
            If Not exp.InnerException Is Nothing Then
                objError.InnerException = exp.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub



    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        ' The wait cursor is reset after the Try, so it still returns to default when an exception
        ' is caught here.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An index that no Case matches, such as -1, leaves the output box unchanged.
            Select Case ddSourceType.SelectedIndex
                Case 0 ' HTML 
                    Select Case ddEncodeDecode.SelectedIndex
                        Case 0 ' Encode
                            ' Input is trimmed first, so " a<b " gives "a&lt;b".
                            txtOutPut.Text = HttpUtility.HtmlEncode(txtSource.Text.Trim)
                        Case 1 'Decode
                            txtOutPut.Text = HttpUtility.HtmlDecode(txtSource.Text.Trim)
                    End Select

                ' The XML branch uses the same HtmlEncode and HtmlDecode calls as the HTML branch.
                Case 1 ' XML
                    Select Case ddEncodeDecode.SelectedIndex
                        Case 0 ' Encode
                            txtOutPut.Text = HttpUtility.HtmlEncode(txtSource.Text.Trim)
                        Case 1 'Decode
                            txtOutPut.Text = HttpUtility.HtmlDecode(txtSource.Text.Trim)
                    End Select
                Case 2 ' URL
                    Select Case ddEncodeDecode.SelectedIndex
                        Case 0 ' Encode
                            ' UrlEncode turns a space into a plus sign, so "a b&c" gives
                            ' "a+b%26c".
                            txtOutPut.Text = HttpUtility.UrlEncode(txtSource.Text.Trim)
                        Case 1 'Decode
                            txtOutPut.Text = HttpUtility.UrlDecode(txtSource.Text.Trim)
                    End Select
            End Select

        Catch exp As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = exp.StackTrace
            objError.ErrorMessage = exp.Message
            If Not exp.InnerException Is Nothing Then
                objError.InnerException = exp.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
