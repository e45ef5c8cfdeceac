''' <summary>
''' Runs a caller-supplied SQL select and shows the rows in a grid, with export to Excel or XML.
''' SQLSelectCommand must be set before the form loads, because Load applies default setup and then
''' queries once. The adapter fills dsQuery, whose first table feeds both the grid and the XML file
''' name.
''' </summary>
Public Class frmQueryViewer

	Private mstr_SQLSelectCommand As String

	Public Property SQLSelectCommand() As String
		Get
			SQLSelectCommand = mstr_SQLSelectCommand
		End Get
		Set(ByVal Value As String)
			mstr_SQLSelectCommand = Value
		End Set
	End Property

	Private Sub frmQueryViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		GetSetup()
	End Sub

	Private Sub frmQueryViewer_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		MyBase.Dispose()
	End Sub

	Private Sub GetSetup()
		Dim setup As WC_Controls.FormSetUp
		setup = New WC_Controls.FormSetUp
		setup.ApplyDefaults(Me)

        LoadData()
    End Sub

	Private Sub LoadData()
		Try
			' In VB, Nothing also equals "", so an unset command skips the query and leaves the
			' grid empty.
			If mstr_SQLSelectCommand <> "" Then
				daQuery.SelectCommand.CommandText = mstr_SQLSelectCommand
				daQuery.Fill(dsQuery)
				Me.dgQueryResults.DataSource = dsQuery.Tables(0)

				Dim col As Xceed.Grid.Column
				For Each col In Me.dgQueryResults.Columns
					' Every column gets a fixed width of 200, whatever its content.
					col.Width = 200
				Next

                Me.txtSQL.Text = mstr_SQLSelectCommand
            End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Private Sub cmdExportToExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportToExcel.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim export As New WC_Controls.IG_ExcelExport
			export.CreateExcelFileFromXceedGrid(Me.dgQueryResults)
		Catch ex As Exception
			Throw ex
		End Try
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdExportToXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportToXML.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			' A table named Table gives StartupPath\ExportTable.xml, with no separator after
			' Export.
			Dim str_FilePath As String = Application.StartupPath.ToString + "\Export" + dsQuery.Tables(0).TableName + ".xml"

			' WriteXml writes every table in dsQuery, not only the first.
			dsQuery.WriteXml(str_FilePath)
			MessageBox.Show("The XML has been written to:" + vbNewLine + str_FilePath)
		Catch ex As Exception
			Throw ex
		End Try
		Me.Cursor = Cursors.Default
	End Sub

End Class
