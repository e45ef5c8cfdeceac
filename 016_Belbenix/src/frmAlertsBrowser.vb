' Lets the user filter alerts by open or closed status and by text in the description, preview the
' matching rows, and pass the query on to the main alerts form. GetSQLText builds the SELECT
' statement from the form's controls, and GetAlerts runs it through the data adapter into the
' dataset. The dataset and the adapter's CommandText are shared by Preview and Select.
Imports BelreNo

Public Class frmAlertsBrowser

    Private Sub frm_Browser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetup()
    End Sub

    Private Sub GetSetup()
        Dim SetUp As New FormSetUp

        SetUp.ApplyDefaults(Me)
        txtSearch.Focus()
    End Sub

    Friend Function GetSQLText() As String
        Dim i As Integer
        Dim Keywords As String = ""
        Dim Descr As String = ""
        Dim Where_ As String = ""
        Dim Statuses As String = ""

        If rdoOpen.Checked Then
            Statuses = " IsOpen = 1 "
        Else
            Statuses = " IsOpen = 0 "
        End If


        ' For search text O'Neil with Open checked, the result is "Select * from Alerts Where
        ' IsOpen = 1  AND  Descr LIKE '%O''Neil%' Order By DateCreated Desc". Doubling the quote
        ' keeps it inside the literal.
        If Trim(txtSearch.Text) <> "" Then
            Descr = " Descr LIKE '%" & Replace(txtSearch.Text, "'", "''") & "%'"
        End If


        ' The AND joiner is added only when a description filter exists, so a blank search filters
        ' by status alone.
        If Descr <> "" And Statuses <> "" Then
            Where_ = " AND "
        End If

        GetSQLText = "Select * from Alerts Where " & Statuses & Where_ & Descr & " Order By DateCreated Desc"

    End Function

    Friend Sub GetAlerts()
        Try
            ' The table is cleared first so rows from an earlier query do not remain after the
            ' fill.
            DsAlerts1.Tables(0).Clear()
            daAlerts.SelectCommand.CommandText = GetSQLText()
            daAlerts.Fill(DsAlerts1)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim frm As frmAlertsMain
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Rows are loaded only when the grid is empty, so after a preview the query that
            ' preview ran is passed on as it was.
            If Not DsAlerts1.Tables(0).Rows.Count > 0 Then Call GetAlerts()
            frm = New frmAlertsMain()
            frm.MdiParent = ParentForm
            frm.WindowState = FormWindowState.Maximized
            ' Mid keeps the command text from WHERE to the end, including the Order By clause, and
            ' puts a fixed select prefix before it.
            frm.txtSQLText.Text = "Select * From Alerts " & Mid(daAlerts.SelectCommand.CommandText, InStr(UCase(daAlerts.SelectCommand.CommandText), "WHERE"))
            frm.ShowInSelvaTix()
        Catch ex As Exception
            Dim he As New IG_Error
            he.ErrorDate = Date.Now.ToString
            he.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            he.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            he.StackTrace = ex.StackTrace
            he.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                he.InnerException = ex.InnerException.ToString
            End If
            he.FormName = Me.Name
            ' The error is recorded before the message box is shown.
            he.RecordError()
            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
   
    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Call GetAlerts()
        Me.Cursor = Cursors.Default
    End Sub

End Class
