' Runs a find-and-replace over the HTML fields of a caller-supplied list of web content records.
' The caller must add IDs with AddContentID before the form loads, or the load reports an error
' and closes the form. After the user confirms Replace, every record is processed on one
' connection inside one transaction. The status label shows each record's title, and the
' per-record counts are summed. The transaction is committed only after the loop finishes, and the
' total is then reported and the dialog returns OK.
Imports BelreNo

Public Class frmWebContentHTMLFindAndReplace
    Inherits WC_WindowsForm

    ''' <summary>
    ''' IDs are not de-duplicated, so an ID added twice is processed twice.
    ''' </summary>
    Public Sub AddContentID(ByVal ContentID As Integer)
        mary_ContentIDs.Add(ContentID)
    End Sub

    Private mary_ContentIDs As New ArrayList

    Private Sub frmWebContentHTMLFindAndReplace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim le_form As New FormSetUp
        le_form.ApplyDefaults(Me)
        ' Closing here prevents a replace from running with nothing to act on.
        If mary_ContentIDs.Count = 0 Then
            MessageBox.Show("You must populate the contentID arraylist.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

    End Sub

    Private Sub cmdReplace_Click(sender As Object, e As EventArgs) Handles cmdReplace.Click
        Try
            Dim result As DialogResult
            result = MessageBox.Show("Are you sure you want to replace all the text in the selected content record's HTML fields?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

            If result = Windows.Forms.DialogResult.Yes Then

                Dim lo_PB As New IG_ProgressBar
                Dim lo_WebContent As New IG_WebContent
                ' Sums the counts returned per record, so returns of 2 and 3 give "5 records
                ' updated".
                Dim lastQty As Integer = 0
                Dim lo_Data As New IG_Data("")
                lo_PB.ShowProgressBar()
                lo_Data.Connection.Open()
                ' A single transaction covers the title lookups and the replacements, so their
                ' changes are committed together.
                Dim trans As SqlClient.SqlTransaction = lo_Data.Connection.BeginTransaction()

                For Each wcRecord As Integer In mary_ContentIDs
                    ' The lookup is passed the same transaction because SqlClient rejects commands
                    ' on a connection with a pending transaction unless they are enlisted in it.
                    Dim title As String = lo_Data.ExecuteScalarCommand("Select ContentTitle From WebContent Where ContentID = " & wcRecord.ToString, IG_Data.ExpectedType.StringType, lo_Data.Connection, trans).ToString
                    lblStatus.Text = "Searching:  " & title & " (ContentID " & wcRecord.ToString & ")"
                    ' Lets the status label repaint while the loop runs on the UI thread.
                    Application.DoEvents()
                    lastQty += lo_WebContent.FindAndReplaceInWebContentHTML(txtFind.Text, txtReplace.Text, wcRecord, trans, lo_Data.Connection)

                Next

                ' This is reached only if every record was processed without an exception.
                trans.Commit()
                lo_WebContent = Nothing
                lo_Data.Dispose()
                lblStatus.Text = ""
                lo_PB.CloseProgressBar()
                MessageBox.Show(lastQty & " records updated.")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ' Failures are logged and shown, and the dialog stays open with no OK result.
            Dim le_Error As New IG_Error
            le_Error.ErrorDate = Date.Now.ToString
            le_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            le_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            le_Error.StackTrace = ex.StackTrace
            le_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then le_Error.InnerException = ex.InnerException.ToString
            le_Error.FormName = Me.Name
            le_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
