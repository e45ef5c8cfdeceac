''' <summary>
''' Fills an About window on load by applying shared form defaults, showing an executable's file
''' version and listing installed .NET Framework versions; the close button closes the window, and
''' the Closed handler then disposes it.
''' </summary>
Public Class frmAbout : Inherits WC_WindowsForm


    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lobjFormSetUp As New FormSetUp

        Call lobjFormSetUp.ApplyDefaults(Me)

        Dim itm As String
        Dim lstrFullName As String = System.Reflection.Assembly.GetExecutingAssembly.FullName

        Dim lstrUpper As String = lstrFullName.ToUpper
        Dim lintStart As Integer
        Dim lintEnd As Integer
        Dim lintLength As Integer

        lintStart = InStr(lstrUpper, "QUADATIX, ") + 16
        lintEnd = InStr(lstrUpper, ", CULTURE") - 1
        lintLength = Len(lstrFullName) - lintEnd

        ' Shows the file version of SelvaTix.exe in the startup folder, not of this assembly;
        ' if that file is missing, GetVersionInfo throws FileNotFoundException.
        lblServerAssembly.Text = FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.StartupPath + "\SelvaTix.exe").FileVersion


        Dim helper As New IG_DotNetFrameworkHelper()
        ' Each version is added on a new line after whatever text the label already holds, so
        ' existing text stays first; if no versions are returned, the label is left unchanged.
        For Each itm In helper.GetInstalledDotNetFrameworkVersions()
            Me.lblFrameworkVersion.Text = Me.lblFrameworkVersion.Text & vbNewLine & itm
        Next

    End Sub

    Private Sub frmAbout_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Runs after the window has closed and releases the form's resources, so this instance is
        ' not shown again.
        MyBase.Dispose()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        System.Diagnostics.Process.Start("http://www.companysite.example")

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Closing raises the Closed event, which runs the dispose handler above.
        Me.Close()
    End Sub
End Class
