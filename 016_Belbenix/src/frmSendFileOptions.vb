' A dialog that gathers options for exporting a report to a file. The caller supplies the report
' object and a profile ID through the two properties. On load it applies form defaults, picks the
' first export type and creates an Export folder under the startup directory if missing. Two radio
' buttons enable or disable the range group, and each export-type change rebuilds a timestamped
' file path in that folder.
Imports System.IO

Imports System.Security.Permissions


Public Class frmSendFileOptions
    Inherits WC_WindowsForm

    Dim mcr_Report As Object
    Dim mint_ProfileID As Integer = 0


    Public Property ReportDocument() As Object
        Get
            Return mcr_Report
        End Get
        Set(ByVal value As Object)
            mcr_Report = value
        End Set
    End Property


    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property


    Private Sub frmReportExportOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUP()

    End Sub

    Private Sub frmReportExportOptions_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Disposing on Closed frees the form's resources, so this instance cannot be shown again
        ' once closed.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Setting the dropdown's SelectedIndex to 0 raises the change handler when the index actually
    ''' changes, which fills txtFileName before the form is shown.
    ''' </summary>
    Private Sub GetSetUP()

        Dim clsFormSetUp As New FormSetUp
        clsFormSetUp.ApplyDefaults(Me)

        'make sure we have something in the ddl
        ddExportType.SelectedIndex = 0

        'make sure we have the export folder in the application folder
        Dim FolderCheck As DirectoryInfo
        FolderCheck = New DirectoryInfo(Application.StartupPath & "\Export")

        If FolderCheck.Exists = False Then
            ' Create the folder so that the path later built in txtFileName points into a folder
            ' that exists.
            FolderCheck.Create()
        End If



    End Sub

    Private Sub rdoAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAll.CheckedChanged

        ' Switching radios raises this handler and the rdoRange one, and both leave GroupBox1 in
        ' the same state.
        If rdoAll.Checked = True Then
            GroupBox1.Enabled = False
        Else
            GroupBox1.Enabled = True
        End If
    End Sub

    Private Sub rdoRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRange.CheckedChanged
        If rdoRange.Checked = True Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click

    End Sub

    Private Sub ddExportType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddExportType.SelectedIndexChanged

        Dim strExtention As String = ""

        ' Indexes 1 and 2 both map to .xls, and any other index leaves the extension empty.
        If ddExportType.SelectedIndex = 0 Then
            strExtention = ".pdf"
        End If

        If ddExportType.SelectedIndex = 1 Then
            strExtention = ".xls"
        End If


        If ddExportType.SelectedIndex = 2 Then
            strExtention = ".xls"
        End If


        If ddExportType.SelectedIndex = 3 Then
            strExtention = ".doc"
        End If


        ' ToFileTimeUtc counts 100-nanosecond ticks since 1601 UTC, so each selection gives a new
        ' name, such as Export\FileToSend<ticks>.doc for index 3.
        txtFileName.Text = Application.StartupPath & "\Export\" & "FileToSend" & DateTime.Now.ToFileTimeUtc.ToString & strExtention


    End Sub

 
End Class
