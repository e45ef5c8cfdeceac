' Lists the report files in the application's Reports/Custom folder and opens one when the user
' double-clicks it. On load, GetReportlist creates the folder if it is missing and fills the list
' with bare file names, leaving out files that start with "private_". A double-click rebuilds a
' relative path from the selected name and passes it to the WPF command object for viewing. A
' separate button asks the user to confirm, then shows download instructions and starts an
' external process, recording any failure through IG_Error.
Imports System.Windows.Forms
Imports System.IO

Public Class frmReportMain
    Inherits WC_WindowsForm

    Private Sub frmReportMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetReportlist()
    End Sub

    Private Sub frmReportMain_close(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed


        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Clears and refills lstReports, so calling it again reflects files added or removed since
    ''' load; the double-click handler depends on the items being bare file names.
    ''' </summary>
    Public Sub GetReportlist()

        lstReports.Items.Clear()
        Dim reportfile As System.IO.FileInfo

        Try
            'make sure the directory exists
            Dim mydir As New DirectoryInfo(Application.StartupPath.ToString() + "/Reports/Custom")
            If Not mydir.Exists Then
                mydir.Create()
            End If

            'GET ALL THE REPORT FILES
            Dim d As New DirectoryInfo(Application.StartupPath.ToString() & "/Reports/Custom")
            ' An empty folder leaves the list empty.
            For Each reportfile In d.GetFiles("*.rpt")
                'skip the "private_" reports; they are shown in a separate program in the Launchpad custom reports area
                If Mid(reportfile.Name, 1, 8) <> "private_" Then
                    Dim afile As String
                    afile = reportfile.Name
                    lstReports.Items.Add(afile)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub lstReports_doubleclick(ByVal sender As Object, ByVal e As EventArgs) Handles lstReports.DoubleClick

        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectedIndex is -1 when nothing is selected, for example after a double-click on
            ' empty space, so nothing opens.
            If lstReports.SelectedIndex >= 0 Then
                Dim reportfilename As String
                ' For "a.rpt" this gives "/Reports/Custom/a.rpt", the same folder GetReportlist
                ' reads, without the StartupPath prefix.
                reportfilename = "/Reports/Custom/" & CStr(lstReports.SelectedItem)
                WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(reportfilename)
            End If

        Catch exc As Exception
            Throw exc
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdGetReports_Click(sender As Object, e As EventArgs) Handles cmdGetReports.Click
        Me.Cursor = Cursors.WaitCursor
        ' Only the Yes button continues, because the result is compared by its enum name.
        If MessageBox.Show("Are you sure you want to get the latest report files?  Based on the speed of your internet connection this may take several minutes", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            Try
                MessageBox.Show("Log in to the FTP Server with a username of reportuser and a password of YOUR_FTP_PASSWORD.  Save the .rpt files in the " + Application.StartupPath.ToString() + "\Reports folder", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Process.Start("ftp.reportdownloads.example")
            Catch ex As Exception
                ' Collects the user, database, form name and exception details, records them, then
                ' shows the base exception.
                Dim myError As New IG_Error
                myError.ErrorDate = DateTime.Now.ToString()
                myError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                myError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                myError.StackTrace = ex.StackTrace
                myError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    myError.InnerException = ex.InnerException.ToString()
                End If
                myError.FormName = Me.Name
                myError.RecordError()
                MessageBox.Show(ex.GetBaseException().ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
End Class
