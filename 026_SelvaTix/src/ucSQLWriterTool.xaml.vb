' A tool that runs SQL typed into txtSQL on a background worker and shows the rows in gvResults,
' which can then be exported to an Excel file. A click validates the text, clears the previous
' results and starts the worker. The worker fills the data manager's shared results table, and the
' completion handler binds the view or reports the error. Unload releases the table.
Imports System.Windows
Imports BelreNo
Imports WelviNo
Imports Telerik.Windows.Controls.ExportExtensions
Imports Telerik.Windows.Data
Imports BeltaNo
Imports Telerik.Windows.Controls
Imports TeltaTia
Public Class ucSQLWriterTool
    Inherits WC_UserControl


    Private mobj_DataManager As New BelreNo.WC_DataManager()
    Private mobj_SQL As New BelreNo.WC_SQL()
    ''' <summary>
    ''' WithEvents lets the DoWork and RunWorkerCompleted handlers below attach through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents mobj_BackgroundWorker_GetData As New WC_WPFBackgroundWorker()


    Private Sub WC_UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded

    End Sub
    Private Sub cmdRun_Click(sender As Object, e As RoutedEventArgs)
        'runs the query and shows the results in gvResults

        If (mobj_SQL.IsValidSQL(Me.txtSQL.Text) = True) Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            ' Rows and columns are both cleared because a new query can return a different shape,
            ' and the grid is unbound first so it does not render the table while it is being
            ' rebuilt.
            mobj_DataManager.SQLResultsTable.Clear()
            mobj_DataManager.SQLResultsTable.Columns.Clear()
            Me.gvResults.ItemsSource = Nothing
            ' The SQL text is passed as the worker argument so DoWork reads it from e.Argument
            ' instead of touching the text box off the UI thread.
            mobj_BackgroundWorker_GetData.RunWorkerAsync(Me.txtSQL.Text)
        Else
            WC_WPFDisplayMessage.DisplayWarningMessage("The SQL you have entered is not valid.", Nothing)
        End If

    End Sub

    Private Sub mobj_BackgroundWorker_GetData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_GetData.DoWork
        ' This runs on the worker thread and fills the same table that the completion handler
        ' later exposes through SQLResultsDataView.
        mobj_DataManager.GetData(mobj_DataManager.SQLResultsTable, e.Argument.ToString())
    End Sub

    Private Sub mobj_BackgroundWorker_GetData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_GetData.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Me.gvResults.ItemsSource = mobj_DataManager.SQLResultsDataView
        End If
        ' The progress bar is stopped on both paths, so a failed query does not leave it spinning.
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Private Sub WC_UserControl_Unloaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Unloaded
        If mobj_DataManager.SQLResultsTable IsNot Nothing Then
            mobj_DataManager.SQLResultsTable.Clear()
            mobj_DataManager.SQLResultsTable = Nothing
        End If
        Me.gvResults.ItemsSource = Nothing
    End Sub

    Private Sub lnkExcel_Click(sender As Object, e As RoutedEventArgs)
        Dim lobj_FileDialog As New Microsoft.Win32.SaveFileDialog()
        'set up save file dialog (Excel Format)
        lobj_FileDialog.FileName = "SQLWriterToolExport - " & DateTime.Now.ToFileTime().ToString()
        lobj_FileDialog.InitialDirectory = "c:\users\%username%\documents"
        lobj_FileDialog.DefaultExt = ".xls"
        lobj_FileDialog.Filter = "Excel Files (.xls)|*.xls"
        Dim lblnSaveFileDialogResults As Boolean? = lobj_FileDialog.ShowDialog()
        ' ShowDialog returns a nullable Boolean, and a Nothing or False result skips the export.
        If lblnSaveFileDialogResults Then
            WC_GridView.ExportGridViewData(lobj_FileDialog.FileName, Me.gvResults.ToExcelML(True))
        End If
    End Sub
   
End Class
