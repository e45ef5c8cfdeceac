''' <summary>
''' Collects web menu IDs from the caller, then on Replace runs a find-and-replace over the chosen
''' fields of each of those menu records inside one SQL transaction. Callers must add IDs through
''' AddMenuID before showing the form, because an empty list closes it on load. For each ID, the
''' menu's text is shown as status and IG_WebMenu returns a count of changed fields. The transaction
''' commits only after every ID is processed. Failures are recorded through IG_Error and shown to
''' the user.
''' </summary>
Public Class frmWebMenuFindAndReplace
	''' <summary>
	''' Holds menu IDs in the order they were added; duplicates are not filtered, so a repeated ID
	''' is processed twice.
	''' </summary>
	Private mary_MenuIDs As New ArrayList
	Public Sub AddMenuID(ByVal MenuID As Integer)
		mary_MenuIDs.Add(MenuID)
	End Sub

	Private Sub frmWebContentHTMLFindAndReplace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Dim FSCentral As New FormSetUp 'just need the form processing available to play with some defaults
		FSCentral.ApplyDefaults(Me)

		' The list is only checked here at load, so IDs must be added before the form is shown.
		If mary_MenuIDs.Count = 0 Then
			MessageBox.Show("You must populate the MenuID arraylist.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Me.Close()
		End If
	End Sub

	Private Sub cmdReplace_Click(sender As Object, e As EventArgs) Handles cmdReplace.Click
		Try
			Dim dlgRes As DialogResult

			dlgRes = MessageBox.Show("Are you sure you want to replace this text in the selected web menu records?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
			If dlgRes <> Windows.Forms.DialogResult.Yes Then
				Exit Sub
			End If

			Dim dlgProgress As New IG_ProgressBar
			Dim IGSample As New IG_WebMenu
			Dim intUpdates As Integer = 0
			Dim idCurrentMenuID As Integer

			Dim IGW As New IG_Data("")

			dlgProgress.ShowProgressBar()
			IGW.Connection.Open()
			' All reads and updates for the whole list share this connection and transaction.
			Dim ts As SqlClient.SqlTransaction = IGW.Connection.BeginTransaction

			For Each idCurrentMenuID In mary_MenuIDs
				lblStatus.Text = "Searching:  " & IGW.ExecuteScalarCommand("Select menutext From WebMenu Where MenuID = " & idCurrentMenuID.ToString, IG_Data.ExpectedType.StringType, IGW.Connection, ts).ToString & " (MenuID " & idCurrentMenuID.ToString & ")"
				' Lets the status label repaint between records during the loop.
				Application.DoEvents()

				' Each call returns the number of fields changed for that menu; for example, two
				' menus returning 3 and 0 give "3 fields updated".
				intUpdates += IGSample.FindAndReplaceInWebMenu(txtFind.Text, txtReplace.Text, idCurrentMenuID, ts, IGW.Connection, chkSearchMenuText.Checked, chkSearchNavigateURL.Checked, chkSearchImageURL.Checked, chkSearchPopOutImageURL.Checked, chkSearchSeperatorImageURL.Checked)
			Next

			' Reached only if every ID succeeded; any exception jumps to the Catch first.
			ts.Commit()
			IGSample = Nothing
			IGW.Dispose()
			lblStatus.Text = ""
			dlgProgress.CloseProgressBar()

			MessageBox.Show(intUpdates & " fields updated.")

			' Setting DialogResult to OK tells the caller that the replace finished.
			Me.DialogResult = Windows.Forms.DialogResult.OK
		Catch ex As Exception
			Dim err As New IG_Error
			err.ErrorDate = Date.Now.ToString
			err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
			err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
			err.StackTrace = ex.StackTrace
			err.ErrorMessage = ex.Message
			If ex.InnerException IsNot Nothing Then
				err.InnerException = ex.InnerException.ToString
			End If

			err.FormName = Me.Name
			' Stores the error with the user, database and form name before showing the message.
			err.RecordError()
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
End Class
