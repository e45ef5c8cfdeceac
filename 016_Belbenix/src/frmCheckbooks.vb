' Maintains the Checkbooks table through a grid on this form. Load binds the bank lookup column
' first and then fills the typed dataset table. New and Delete change that table in memory, and
' SaveData writes every pending change through the table adapter. The grid shows
' DsCheckbooks.Checkbooks through CheckbooksBindingSource, so edits stay local until a save. Most
' handlers catch errors, log them through IG_Error with the user, database and form name, and show
' the message.
Imports System.Data.SqlClient
Imports BelreNo
Public Class frmCheckbooks
    ''' <summary>
    ''' The bank lookup is bound before the rows are filled so that loaded BankID values can show as
    ''' bank names. Both helpers rethrow their errors, so any failure ends up in this catch. If the
    ''' lookup fails, GetData never runs.
    ''' </summary>
    Private Sub frmBanks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim fs As New FormSetUp()
            fs.ApplyDefaults(Me)
            GetDropDownData()
            GetData()
        Catch ex As Exception
            ' The error record takes the current time as text, the login user, the catalog, the
            ' stack and the message. The inner exception is added only when one exists.
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The new row gets BankID 0 and empty text values so that these columns are not left null. The
    ''' row exists only in the dataset, as Added, until the next save.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Try
            Dim newrow As dsCheckbooks.CheckbooksRow
            newrow = DsCheckbooks.Checkbooks.NewCheckbooksRow
            newrow.BankID = 0
            newrow.CheckbookName = ""
            newrow.MDGPCheckbookID = ""
            DsCheckbooks.Checkbooks.Rows.Add(newrow)
            ' Re-applies the per-row formatting to every grid row, including the one just added.
            FormatGridView()
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Delete marks the current row as deleted, and SaveData commits it at once. Any other unsaved
    ''' edits are written in the same save. If nothing is selected, Current is Nothing and reading
    ''' .Row throws, which is then logged like any other error.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Try
            CType(CheckbooksBindingSource.Current, DataRowView).Row.Delete()
            SaveData()
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub
    ''' <summary>
    ''' Walks every row the grid currently shows and hands each one to FormatGridViewRow.
    ''' </summary>
    Private Sub FormatGridView()
        Try
            For Each Row As DataGridViewRow In dgAccountingPackages.Rows
                FormatGridViewRow(Row)
            Next

        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub
    Private Sub FormatGridViewRow(Row As DataGridViewRow)
        Try

        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub dgAccountingPackages_DoubleClick(sender As Object, e As EventArgs) Handles dgAccountingPackages.Click

        ' The wait cursor is set outside the Try, and the catch does not rethrow. So the reset
        ' after End Try runs whether or not an error occurred.
        Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The catch below swallows errors, so the cursor reset after End Try always runs.
        Cursor = Cursors.WaitCursor
        Try
            SaveData()

        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = System.DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' SaveData has no handler of its own, so its errors reach the caller's catch. On failure,
    ''' Dispose and the success message are skipped. EndEdit pushes any cell still being edited into
    ''' its row first; without it, that edit would miss this update.
    ''' </summary>
    Private Sub SaveData()
        CheckbooksBindingSource.EndEdit()
        Dim DataHandler As New IG_Data("")
        ' Update sends an insert, update or delete for each row according to its row state, over a
        ' connection taken from a new IG_Data.
        CheckbooksTableAdapter.Connection = DataHandler.Connection
        CheckbooksTableAdapter.Update(Me.DsCheckbooks.Checkbooks)
        DataHandler.Dispose()
        MessageBox.Show("Checkbooks Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    ''' <summary>
    ''' Loads all checkbooks sorted by CheckbookName into the dataset table that the binding source
    ''' shows. Any error is passed back to the Load handler for logging.
    ''' </summary>
    Private Sub GetData()
        Try
            Dim DataHandler As New IG_Data("")
            Dim DataAdapter As SqlClient.SqlDataAdapter = DataHandler.GetDataAdapter("Select * From Checkbooks Order By CheckbookName", Nothing, Nothing, CommandType.Text, Nothing)
            DataAdapter.Fill(Me.DsCheckbooks.Checkbooks)
            DataHandler.Dispose()
            FormatGridView()
        Catch ex As Exception
            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' When no bank exists, a message is shown and Save, New and Delete are disabled. The lookup is
    ''' still bound and loading continues, so existing checkbooks still appear.
    ''' </summary>
    Private Sub GetDropDownData()
        Try

            Dim BankClass As New IG_Banks
            If Not BankClass.HasBankRecords Then
                MessageBox.Show("You must setup at least 1 Bank record before setting up any Checkbook records.")
                cmdSave.Enabled = False
                cmdNew.Enabled = False
                cmdDelete.Enabled = False
            End If
            Dim BanksTable As DataTable = BankClass.GetBanks(True)
            ' The BankIDColumn combo keeps BankID as the cell value and shows BankName. So each
            ' checkbook row stores only the bank's ID.
            CType(dgAccountingPackages.Columns("BankIDColumn"), DataGridViewComboBoxColumn).DataSource = BanksTable
            CType(dgAccountingPackages.Columns("BankIDColumn"), DataGridViewComboBoxColumn).DisplayMember = "BankName"
            CType(dgAccountingPackages.Columns("BankIDColumn"), DataGridViewComboBoxColumn).ValueMember = "BankID"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
