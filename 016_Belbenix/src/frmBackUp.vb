' Lets the user pick database tables and views, then runs a background worker that copies every
' checked one, in full, into a single XML file that carries its schema. On load, the form sets the
' connection string and a default file path, then fills the table list, where views and a few
' named tables start unchecked. Clicking backup counts the checked rows, registers a background
' process and starts the worker. DoWork hands off to BackUpData, which fills one DataTable per
' checked row into dsSyvaTix, reports how many tables are done and writes the XML. The completion
' handler removes the registered process and unlocks the controls.
Option Explicit On
Imports System.ComponentModel
Imports BelreNo

Public Class frmBackUp

    ''' <summary>
    ''' Set on the UI thread just before the run starts. ProgressChanged treats a reported value
    ''' equal to this as the writing step: with 3 checked tables, the reports are 0, 1 and 2 while
    ''' downloading, then 3 after the loop.
    ''' </summary>
    Private mint_SelctedTables As Integer = 0
    ''' <summary>
    ''' Id returned when the run is registered, used on completion to remove that same entry.
    ''' </summary>
    Private mint_BackgroundProcessId As Integer = 0
    ''' <summary>
    ''' Written by the worker before each progress report, so the UI handler can show which table is
    ''' loading.
    ''' </summary>
    Private mstr_CurrentTableName As String = ""


    Private Sub frmBackUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetSetUp()
    End Sub

    Private Sub frmBackUp_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

#Region "Routines"

    Private Sub GetSetUp()
        ' Must be set before GetTables fills the adapter, which uses this connection.
        SqlConnection1.ConnectionString = (BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString)

        Dim frmSetUp As New FormSetUp
        frmSetUp.ApplyDefaults(Me)

        dgTables.ContextMenu = ContextMenu1
        ' The short date has its slashes replaced by dashes, because a slash cannot appear inside
        ' a file name.
        txtFilePath.Text = Application.StartupPath & "\SyvaTixData_" & Date.Today.ToShortDateString.Replace("/", "-") & ".xml"
        Call GetTables()
    End Sub

    Private Sub GetTables()
        Try
            ' Cleared first so a repeated call does not add the list twice.
            dsTables.Clear()
            ' Picks user tables (xtype U) and views (xtype V), each flagged Selected = 1 so it
            ' starts checked, minus the excluded names. Ordering by xtype lists tables before
            ' views.
            daBackUp.SelectCommand.CommandText = "select sysobjects.name as [Table], 1 as Selected " & _
                "from sysobjects " & _
                "where sysobjects.xtype in ('U', 'V') " & _
                "AND sysobjects.name <> 'sysconstraints' " & _
                "AND sysobjects.name <> 'syssegments' " & _
                "AND sysobjects.name <> 'Dues' " & _
                "AND sysobjects.name <> 'DBUpdates' " & _
                "AND sysobjects.name <> 'Address' " & _
                "AND sysobjects.name <> 'ProfileOrg' " & _
                "AND sysobjects.name <> 'UsersLoggedIn' " & _
                "AND sysobjects.name <> 'ProfileUserCodes' " & _
                "Order by sysobjects.xtype, sysobjects.name asc"

            daBackUp.Fill(dsTables.Tables(0))

            'Set the default selected tables
            For Each dgTableRow As Xceed.Grid.DataRow In dgTables.DataRows
                ' IndexOf > 0 unchecks names that contain "_VIEW" after their first character, so
                ' a name that begins with "_VIEW" stays checked.
                If dgTableRow.Cells("Table").Value.ToString.ToUpper.Trim.IndexOf("_VIEW") > 0 Then
                    dgTableRow.Cells("Selected").Value = False
                End If
                ' The name is upper-cased and trimmed, so these tables start unchecked whatever
                ' their case in the database.
                Select Case dgTableRow.Cells("Table").Value.ToString.ToUpper.Trim

                    Case "CONTACT"
                        dgTableRow.Cells("Selected").Value = False

                    Case "MEMBERREFERRALS"
                        dgTableRow.Cells("Selected").Value = False

                    Case "COM_SENTLOG"
                        dgTableRow.Cells("Selected").Value = False

                    Case "AUDIT"
                        dgTableRow.Cells("Selected").Value = False

                    Case "AUDITDETAILS"
                        dgTableRow.Cells("Selected").Value = False

                End Select
            Next

        Catch ex As Exception

            ' The error is recorded with user, database and form details, then shown; the form
            ' stays open with whatever rows were loaded.
            Dim wc_Err As New IG_Error
            wc_Err.ErrorDate = Date.Now.ToString
            wc_Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            wc_Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            wc_Err.StackTrace = ex.StackTrace
            wc_Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                wc_Err.InnerException = ex.InnerException.ToString
            End If
            wc_Err.FormName = Me.Name
            wc_Err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' The connection is closed only if it was left open, because Fill opens and then
            ' closes a connection that starts out closed.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread before the worker starts, so the count stays fixed for the whole run.
    ''' </summary>
    Private Sub GetSelectedTableCount()
        Try
            mint_SelctedTables = 0

            For Each dgTableRow As Xceed.Grid.DataRow In dgTables.DataRows
                If CBool(dgTableRow.Cells("Selected").Value) Then
                    mint_SelctedTables = mint_SelctedTables + 1
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Cancellation is checked before starting, before each table and
    ''' after writing. A table whose fill has already begun always finishes first.
    ''' </summary>
    Private Function BackUpData(ByVal BW As BackgroundWorker, ByVal e As DoWorkEventArgs) As Boolean
        Dim blnSuccess As Boolean = False
        Try

            Dim str_CurrentTable As String = ""
            Dim int_TableCount As Integer = 0

            'Check for cancelation
            If BW.CancellationPending Then
                'set Cancel and exit
                e.Cancel = True
                Exit Function
            End If
            ' Removes the previous run's tables; adding a DataTable with a name that already
            ' exists in the collection would throw.
            dsSyvaTix.Tables.Clear()
            dsSyvaTix.Clear()

            For Each dgTableRow As Xceed.Grid.DataRow In dgTables.DataRows
                If CBool(dgTableRow.Cells("Selected").Value) Then

                    'Check for cancelation
                    If BW.CancellationPending Then
                        'set Cancel and exit
                        e.Cancel = True
                        Exit Function
                    End If

                    str_CurrentTable = dgTableRow.Cells("Table").Value.ToString
                    mstr_CurrentTableName = str_CurrentTable

                    ' Reports the number of tables finished before this one, not a percentage; the
                    ' UI uses it only to choose the label text.
                    BackgroundWorker1.ReportProgress(int_TableCount)

                    Dim dtTableData As New DataTable(str_CurrentTable)

                    ' A timeout of 0 means no limit, so large tables are not cut off mid-fill.
                    daBackUp.SelectCommand.CommandTimeout = 0

                    ' Bracket quoting with each "]" doubled keeps names with spaces or brackets
                    ' valid: a]b becomes [a]]b].
                    daBackUp.SelectCommand.CommandText = "Select * From [" & str_CurrentTable.Replace("]", "]]") & "]"

                    daBackUp.Fill(dtTableData)

                    dsSyvaTix.Tables.Add(dtTableData)

                    int_TableCount = int_TableCount + 1

                End If
            Next

            'Set progress to 100%
            BackgroundWorker1.ReportProgress(int_TableCount)

            ' The report just above equals mint_SelctedTables, so the label now shows the file
            ' being written. WriteSchema stores column types so the file can be read back typed.
            dsSyvaTix.WriteXml(txtFilePath.Text, XmlWriteMode.WriteSchema)

            ' Clears rows only; the table definitions stay until the next run clears Tables.
            dsSyvaTix.Clear()
            'DONE
            blnSuccess = True

            ' A cancel requested during the write still marks the run cancelled, even though the
            ' file is already on disk.
            If BW.CancellationPending Then
                dsSyvaTix.Tables.Clear()
                dsSyvaTix.Clear()
                'set Cancel and exit
                e.Cancel = True
                Exit Function
            End If

        Catch ex As Exception
            blnSuccess = False

            ' The rethrown exception reaches the BackgroundWorker, which passes it to
            ' RunWorkerCompleted as e.Error.
            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs on a thread-pool thread; the grid and path box are locked against edits while it reads
    ''' them.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        If BackgroundWorker1.CancellationPending Then
            'set Cancel and exit
            e.Cancel = True
        End If

        Dim BW As BackgroundWorker = CType(sender, BackgroundWorker)
        e.Result = BackUpData(BW, e)

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The bar is in marquee style, so the reported value only chooses
    ''' between the two messages.
    ''' </summary>
    Private Sub BackgroundWorker1_ReportProgress(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        'update GUI here, its already synced with GUI thread
        If e.ProgressPercentage = mint_SelctedTables Then
            lblProgress.Text = "Writing XML to " & txtFilePath.Text
        Else
            lblProgress.Text = "Downloading:  " & mstr_CurrentTableName
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Checks for an error first, then for cancellation. After every outcome the form goes back to
    ''' its idle state so another backup can run.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerComplete(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' The background process is complete. We need to inspect
        ' our response to see if an error occurred, a cancel was
        ' requested or if we completed successfully.  

        WindowState = FormWindowState.Normal
        Activate()

        If (Not (e.Error Is Nothing)) Then
            'There was an error during the operation.
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            MessageBox.Show("Error backing up data" & vbNewLine & vbNewLine & e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                MessageBox.Show("Cancelled data backup", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                MessageBox.Show("Backup completed", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
        lblProgress.Text = "Progress:"
        ProgressBar1.Value = 0
        cmdBackup.Enabled = True
        cmdCancel.Enabled = False
        txtFilePath.ReadOnly = False
        dgTables.ReadOnly = False
        ProgressBar1.Style = ProgressBarStyle.Blocks

    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Uses the chosen folder with the same date-based file name as the default path.
    ''' </summary>
    Private Sub cmdLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookUp.Click

        FolderBrowserDialog1.ShowDialog()
        txtFilePath.Text = FolderBrowserDialog1.SelectedPath & "\SyvaTixData_" & Date.Today.ToShortDateString.Replace("/", "-") & ".xml"

        If FolderBrowserDialog1.SelectedPath = "FolderBrowserDialog1" Then
            txtFilePath.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Locks the selection and the path so the worker reads stable values while it runs.
    ''' </summary>
    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click

        cmdBackup.Enabled = False
        cmdCancel.Enabled = True
        txtFilePath.ReadOnly = True
        dgTables.ReadOnly = True
        txtFilePath.ReadOnly = True

        Call GetSelectedTableCount()
        ProgressBar1.Style = ProgressBarStyle.Marquee

        ' Registered before the worker starts, so the id is already set when the completion
        ' handler removes it.
        mint_BackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("Running Data Backup")

        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' CancelAsync only raises CancellationPending; BackUpData sees it at its next check, after
        ' the current table finishes.
        BackgroundWorker1.CancelAsync()
        lblProgress.Text = "Finishing current task before canceling..."
        cmdBackup.Enabled = True
        cmdCancel.Enabled = False
        txtFilePath.ReadOnly = False
        dgTables.ReadOnly = False
        txtFilePath.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Context menu action that checks every row.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        For Each dgTableRow As Xceed.Grid.DataRow In dgTables.DataRows
            dgTableRow.Cells("Selected").Value = True
        Next
    End Sub

    ''' <summary>
    ''' Context menu action that unchecks every row.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        For Each dgTableRow As Xceed.Grid.DataRow In dgTables.DataRows
            dgTableRow.Cells("Selected").Value = False
        Next
    End Sub

#End Region


End Class
