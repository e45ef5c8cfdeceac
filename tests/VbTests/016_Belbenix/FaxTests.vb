Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports VbTests.WC_CommTests
Imports Xunit

''' <summary>
''' The fax screens against the InterFax stand-in that the app setting InterFaxURL names: frmFax sends files under the
''' account kept in Settings (its Send button), and frmFaxStatus lists the account's faxes (its Refresh button).
''' Each screen runs in an AppDomain whose config file holds the setting (ConfiguredDomain): under Mono, outside the
''' first AppDomain, the first web service proxy made switches the app settings to web.config ones.
''' </summary>
Public Class FaxTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mstr_ConnectionString As String

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        Using cn As New SqlConnection(mstr_ConnectionString), cmd As New SqlCommand("Update Settings Set Fax_Username = 'chamber', Fax_Password = 'secret'", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Drives the fax screens in the configured AppDomain and gives back the messages they show.</summary>
    Public Class Screens
        Inherits MarshalByRefObject

        Private ReadOnly mobj_Messages As New List(Of String)

        Private Sub Open(ConnectionString As String)
            WC_ApplicationManager.ApplicationInstance.ConnectionString = ConnectionString
            ' Design time: WC_WindowsForm's constructor then does not ask the WPF main window (none under Mono) for the session ID.
            System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
            Dim app As Type = Type.GetType("System.Windows.Forms.Application, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
            ' Nobody clicks the message boxes: each is closed (as OK) and its text kept.
            Dim watcher As New System.Threading.Thread(
                Sub()
                    Do
                        System.Threading.Thread.Sleep(300)
                        For Each box As Object In CType(app.GetProperty("OpenForms").GetValue(Nothing, Nothing), IEnumerable).Cast(Of Object)().ToList()
                            If box.GetType().Name = "MessageBoxForm" Then
                                SyncLock mobj_Messages
                                    mobj_Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                End SyncLock
                                Dim shown As Object = box
                                shown.BeginInvoke(New Action(Sub() shown.Close()))
                            End If
                        Next
                    Loop
                End Sub)
            watcher.IsBackground = True
            watcher.Start()
        End Sub

        Private Shared Function Member(form As Object, name As String) As Object
            Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
        End Function

        Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        End Sub

        ''' <summary>Opens frmFax and sends each file to 5550100 with its Send button; gives the messages shown.</summary>
        Public Function SendFromFaxScreen(ConnectionString As String, FilePaths() As String) As String()
            Open(ConnectionString)
            Using fax As IDisposable = CType(Activator.CreateInstance(GetType(IG_Fax).Assembly.GetType("Belbenix.frmFax", True)), IDisposable)
                ' Opening the screen (GetSetup) puts the account from Settings in its hidden boxes and lists the contact
                ' types; its last step, ApplyDefaults, reaches the WPF host, which does not run under Mono (tests/WpfHost
                ' gives no main window here).
                Try
                    Invoke(fax, "GetSetup")
                Catch ex As TargetInvocationException When ex.InnerException.Message.Contains("PresentationFramework") OrElse
                        ex.InnerException.StackTrace.Contains("FormSetUp.ApplyDefaults")
                End Try
                For Each sFile As String In FilePaths
                    Member(fax, "txtFaxNumber").Text = "5550100"
                    Member(fax, "txtFilename").Text = sFile
                    Member(fax, "txtSubject").Text = "Renewal"
                    Invoke(fax, "cmdSend_Click", Nothing, EventArgs.Empty)
                Next
            End Using
            SyncLock mobj_Messages
                Return mobj_Messages.ToArray()
            End SyncLock
        End Function

        ''' <summary>Lists the account's last ten faxes on frmFaxStatus: "transaction ID, fax number, status" a row.</summary>
        Public Function ListOnStatusScreen(ConnectionString As String) As String()
            Open(ConnectionString)
            Using status As IDisposable = CType(Activator.CreateInstance(GetType(IG_Fax).Assembly.GetType("Belbenix.frmFaxStatus", True)), IDisposable)
                ' Opening the screen (GetSetup) reaches the WPF host first (ApplyDefaults), so its next steps are done
                ' here: the account from Settings in the hidden boxes, then the list, as the Refresh button loads it.
                Dim account As New IG_Fax
                account.GetFaxSettings()
                Member(status, "txtUsername").Text = account.GetFaxUsername
                Member(status, "txtPassword").Text = account.GetFaxPassword
                Member(status, "ddFaxItems").Text = "10"
                Invoke(status, "cmdStatus_Click", Nothing, EventArgs.Empty)
                Return CType(Member(status, "lstvFaxStatus").Items, IEnumerable).Cast(Of Object)().
                    Select(Function(r) CStr(r.SubItems(4).Text & ", " & r.SubItems(1).Text & ", " & r.SubItems(3).Text)).Concat(mobj_Messages).ToArray()
            End Using
        End Function
    End Class

    Private Shared Function TempFile(name As String, text As String) As String
        Dim sFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & name)
        File.WriteAllText(sFile, text)
        Return sFile
    End Function

    <Fact>
    Public Sub TwoFaxesSentFromTheFaxScreenReachTheFaxServiceAndAreListedWithTheirStatus()
        Dim files() As String = {TempFile("Renewal.txt", "Your renewal is due."), TempFile("Invoice.txt", "Invoice 1001 is attached.")}
        Using fax As New InterFaxStandIn()
            Using host As New ConfiguredDomain(1, fax.Url)
                Assert.Equal({"The fax was sent. Transaction ID: 1", "The fax was sent. Transaction ID: 2"}, host.Create(Of Screens)().SendFromFaxScreen(mstr_ConnectionString, files))
            End Using
            Assert.Equal("Your renewal is due.", File.ReadAllText(Path.Combine(fax.Outbox, "1-1.txt")))
            Assert.Equal("Invoice 1001 is attached.", File.ReadAllText(Path.Combine(fax.Outbox, "2-1.txt")))

            Using host As New ConfiguredDomain(1, fax.Url)
                Assert.Equal({"2, 5550100, OK - 0", "1, 5550100, OK - 0"}, host.Create(Of Screens)().ListOnStatusScreen(mstr_ConnectionString))
            End Using
        End Using
        Array.ForEach(files, AddressOf File.Delete)
    End Sub

    <Fact>
    Public Sub AFileWithoutATypeIsRefusedWithTheServicesReason()
        Dim sFile As String = TempFile("Renewal", "Your renewal is due.")
        Using fax As New InterFaxStandIn(), host As New ConfiguredDomain(1, fax.Url)
            Assert.Equal({"The fax was not sent: Missing file type"}, host.Create(Of Screens)().SendFromFaxScreen(mstr_ConnectionString, {sFile}))
            Assert.Empty(Directory.GetFiles(fax.Outbox))
        End Using
        File.Delete(sFile)
    End Sub
End Class
