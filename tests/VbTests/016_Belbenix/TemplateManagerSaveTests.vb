Imports System.IO
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The template manager (frmTemplateManager2) saves a page edited in its source box back to the FTP server it came
''' from (its Save Changes menu item: SaveLocalFileAndSendToServer): the page as it was goes up as a .bak file, then
''' the edited page, each through WC_FTPUtilities.UploadFileToServer. The server is tests' FtpTestServer on 127.0.0.1.
''' </summary>
Public Class TemplateManagerSaveTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window; in design-time mode it takes 0 instead.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Shared Function Member(form As Object, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
    End Function

    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    <Fact>
    Public Sub APageEditedInTheTemplateManagerIsSavedToTheFtpServer()
        Dim app As WC_ApplicationManager = WC_ApplicationManager.ApplicationInstance
        Dim old As String() = {app.FTPRoot, app.FTPUsername, app.FTPPassword, app.FTPRoot2}
        Using server As New FtpTestServer()
            server.PutFile("site/about.html", "<html><body>About the association</body></html>")
            app.FTPRoot = "127.0.0.1:" & server.Port
            app.FTPUsername = server.UserName
            app.FTPPassword = server.Password
            app.FTPRoot2 = ""
            Dim messages As New List(Of String)
            Dim watcher As System.Threading.Thread = Nothing
            Try
                Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmTemplateManager2", True))
                ' The page opened as in the Web Files tab: log in (GetSetUp's ConnectToFTP), pick it in the server's
                ' file tree, Get Web File.
                Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                form.GetType().GetField("mstr_FTPRoot", flags).SetValue(form, app.FTPRoot)
                Invoke(form, "ConnectToFTP")
                Dim mode As FieldInfo = form.GetType().GetField("mobj_TemplateManagerMode", flags)
                mode.SetValue(form, [Enum].Parse(mode.FieldType, "WebFile"))
                Dim tree As Object = Member(form, "tvWebFiles2")
                tree.SelectedNode = tree.Nodes.Add("site").Nodes.Add("about.html")
                Invoke(form, "mnuGetWebFile_Click", Nothing, EventArgs.Empty)
                ' The page's local copy is named from the temp folder, which on Windows has backslashes: the upload
                ' takes the file's name after the last one. Mono's temp folder has none; MONO_IOMAP reads this form.
                Dim localCopy As FieldInfo = form.GetType().GetField("mstr_LocalTempFileName", flags)
                localCopy.SetValue(form, CStr(localCopy.GetValue(form)).Replace("/"c, "\"c))

                ' An edit typed into the source box, then Save Changes (answered Yes).
                Dim source As Object = Member(form, "txtSource")
                source.Text = "<html><body>About the association and its members</body></html>"
                watcher = MessageBoxes.Watch(messages, True)
                Invoke(form, "MenuItem22_Click", Member(form, "MenuItem22"), EventArgs.Empty)
                watcher.Abort()

                Assert.Equal({"Are you sure you want to save your changes?", "Changes Saved."}, messages.Distinct().ToArray())
                Assert.Equal("<html><body>About the association and its members</body></html>", File.ReadAllText(Path.Combine(server.Root, "site", "about.html")))
                Assert.Equal("<html><body>About the association</body></html>", File.ReadAllText(Path.Combine(server.Root, "site", "about.bak")))
            Finally
                If watcher IsNot Nothing Then watcher.Abort()
                app.FTPRoot = old(0) : app.FTPUsername = old(1) : app.FTPPassword = old(2) : app.FTPRoot2 = old(3)
            End Try
        End Using
    End Sub
End Class
