' Hosts for the WC_Comm tests. ConfiguredDomain runs test code in a separate AppDomain whose
' config file points SMTP mail and the fax URL at this machine. TinySmtpListener serves one SMTP
' session and keeps what the client sent, and InterFaxStandIn runs the InterFax process on a free
' port with its own outbox folder. A test first creates the listener or the process, because
' ConfiguredDomain needs its port or URL. It then calls Worker methods through the proxy that
' CreateWorker returns, and disposes the domain before the servers.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace WC_CommTests

    ''' <summary>
    ''' WC_Comm reads its settings (SMTPSERVER, DisableAdminEmails, InterFaxURL) from the host
    ''' program's config file. This runs WC_Comm code in an AppDomain whose config file holds them,
    ''' pointing the SMTP server (host and port) and the fax service at listeners on this machine.
    ''' </summary>
    Public NotInheritable Class ConfiguredDomain
        Implements IDisposable

        ''' <summary>
        ''' Every object made through Create lives in this domain, and Dispose unloads it.
        ''' </summary>
        Private ReadOnly mobj_Domain As AppDomain
        Private ReadOnly mstr_ConfigFile As String

        Public Sub New(ByVal SmtpPort As Integer, ByVal InterFaxURL As String)
            ' The GUID gives each instance its own config file, so tests running at the same time
            ' never share settings.
            mstr_ConfigFile = Path.Combine(Path.GetTempPath(), "WCCommTests_" & Guid.NewGuid().ToString("N") & ".config")
            ' appSettings holds the values WC_Comm reads, and system.net mailSettings give the
            ' default SMTP host and the port the caller passed, such as TinySmtpListener.Port.
            File.WriteAllText(mstr_ConfigFile,
                "<?xml version=""1.0"" encoding=""utf-8""?><configuration><appSettings>" &
                "<add key=""SMTPSERVER"" value=""127.0.0.1"" />" &
                "<add key=""DisableAdminEmails"" value=""True"" />" &
                "<add key=""InterFaxURL"" value=""" & InterFaxURL & """ />" &
                "</appSettings><system.net><mailSettings><smtp><network host=""127.0.0.1"" port=""" & SmtpPort.ToString() & """ /></smtp></mailSettings></system.net></configuration>")
            Dim setup As New AppDomainSetup()
            ' The new domain loads its assemblies from the test assembly's folder, so it can find
            ' this assembly (for Worker) and WC_Comm beside it; CodeBase is a file URI, hence the
            ' conversion to a local path.
            setup.ApplicationBase = Path.GetDirectoryName(New Uri(GetType(ConfiguredDomain).Assembly.CodeBase).LocalPath)
            setup.ConfigurationFile = mstr_ConfigFile
            ' Only the new domain reads this config file, which is why the settings take effect
            ' here and not in the running test process.
            mobj_Domain = AppDomain.CreateDomain("WCCommTests", Nothing, setup)
        End Sub

        Public Function CreateWorker() As Worker
            Return Create(Of Worker)()
        End Function

        ''' <summary>An object of this test assembly that lives in the configured AppDomain.</summary>
        Public Function Create(Of T As MarshalByRefObject)() As T
            ' Since T derives from MarshalByRefObject, the unwrapped result is a proxy, and its
            ' methods run inside the configured domain.
            Return CType(mobj_Domain.CreateInstanceAndUnwrap(GetType(T).Assembly.FullName, GetType(T).FullName), T)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The domain is unloaded first, so the file is deleted only after the domain that
            ' reads it is gone.
            AppDomain.Unload(mobj_Domain)
            File.Delete(mstr_ConfigFile)
        End Sub

        ''' <summary>
        ''' Lives in the configured AppDomain and drives WC_Comm there as WC_Communication.SendMessages does.
        ''' </summary>
        Public Class Worker
            Inherits MarshalByRefObject

            ''' <summary>
            ''' Fills in WC_Mail's fields and returns False if CreateMailMessage fails, so
            ''' SendMessage only runs on a message that was built; otherwise the result is
            ''' SendMessage's.
            ''' </summary>
            Public Function SendMail(ByVal Message As String, ByVal Subject As String) As Boolean
                Dim obj As New WC_Comm.WC_Mail("WC_Communication")
                obj.MailFormatIsHTML = False
                obj.Message = Message
                obj.SendFrom = "office@chamber.example"
                obj.SendFromDisplayName = "Chamber Office"
                obj.SendTo = "pat.member@example.com"
                obj.SendToDisplayName = "Pat Member"
                obj.Subject = Subject
                If Not obj.CreateMailMessage() Then Return False
                Return obj.SendMessage(7)
            End Function

            ''' <summary>
            ''' Passes the file's size in bytes, as a string, next to its path; the fax test reads
            ''' the returned string as a transaction ID.
            ''' </summary>
            Public Function SendFax(ByVal ConnectionString As String, ByVal FaxNumber As String, ByVal FilePath As String, ByVal Subject As String) As String
                Dim objFax As New WC_Comm.WC_Fax
                Return objFax.SendFax(ConnectionString, FaxNumber, FilePath, New FileInfo(FilePath).Length.ToString(), Subject, False)
            End Function
        End Class

    End Class

    ''' <summary>
    ''' An SMTP server on 127.0.0.1 that takes one session, answers every command, and keeps the
    ''' lines the client sent.
    ''' </summary>
    Public NotInheritable Class TinySmtpListener
        Implements IDisposable

        Private ReadOnly mobj_Listener As TcpListener
        Private ReadOnly mobj_Thread As Thread
        Private ReadOnly mobj_Received As New StringBuilder

        Public Sub New()
            ' Port 0 lets the system pick a free port, which the Port property reads back from
            ' LocalEndpoint after Start.
            mobj_Listener = New TcpListener(IPAddress.Loopback, 0)
            mobj_Listener.Start()
            mobj_Thread = New Thread(AddressOf Serve)
            ' A background thread, so a session that never ends does not keep the test process
            ' alive.
            mobj_Thread.IsBackground = True
            mobj_Thread.Start()
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(mobj_Listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        ''' <summary>
        ''' What the client sent, once its session has ended (or "" when none came in time).
        ''' </summary>
        Public Function Transcript(ByVal WaitMilliseconds As Integer) As String
            ' Join waits until Serve returns (after QUIT, the client closing, or the listener
            ' stopping) or the time runs out; either way, whatever has been recorded so far is
            ' returned.
            mobj_Thread.Join(WaitMilliseconds)
            ' This lock pairs with the one in Serve, which appends to the buffer from the listener
            ' thread.
            SyncLock mobj_Received
                Return mobj_Received.ToString()
            End SyncLock
        End Function

        Private Sub Serve()
            Try
                ' Only one client is accepted; once its session ends, the thread ends too.
                Using client As TcpClient = mobj_Listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim writer As New StreamWriter(stream, Encoding.ASCII)
                    ' SMTP lines end in CRLF, and AutoFlush sends each reply at once, so the
                    ' client never waits for a reply that is sitting in a buffer.
                    writer.NewLine = vbCrLf
                    writer.AutoFlush = True
                    writer.WriteLine("220 localhost")
                    ' True between DATA and the line holding only a dot: message lines are
                    ' recorded but get no reply.
                    Dim inData As Boolean = False
                    Do
                        Dim line As String = reader.ReadLine()
                        ' Nothing is returned when the client has closed the connection.
                        If line Is Nothing Then Exit Do
                        SyncLock mobj_Received
                            mobj_Received.AppendLine(line)
                        End SyncLock
                        ' Commands are matched in upper case, so lowercase verbs get the same
                        ' replies; any command other than DATA and QUIT, such as MAIL FROM or RCPT
                        ' TO, gets 250 OK.
                        If inData Then
                            If line = "." Then
                                inData = False
                                writer.WriteLine("250 OK")
                            End If
                        ElseIf line.ToUpperInvariant().StartsWith("DATA") Then
                            inData = True
                            writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        ElseIf line.ToUpperInvariant().StartsWith("QUIT") Then
                            writer.WriteLine("221 Bye")
                            Exit Do
                        Else
                            writer.WriteLine("250 OK")
                        End If
                    Loop
                End Using
            Catch ex As SocketException
                ' Stopped before a client came.
            Catch ex As ObjectDisposedException
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the listener makes a waiting AcceptTcpClient throw, which Serve catches
            ' before it ends.
            mobj_Listener.Stop()
        End Sub
    End Class

    ''' <summary>
    ''' The InterFax stand-in (stubs/InterFax) on a free port; the files of the faxes it takes are written to Outbox.
    ''' </summary>
    Public NotInheritable Class InterFaxStandIn
        Implements IDisposable

        Private ReadOnly mobj_Process As Process
        ''' <summary>
        ''' A new folder name for each instance; Dispose removes the folder.
        ''' </summary>
        Public ReadOnly Outbox As String = Path.Combine(Path.GetTempPath(), "interfax-outbox-" & Guid.NewGuid().ToString("N"))
        Public ReadOnly Url As String

        Public Sub New()
            Dim iPort As Integer = SqlServerFixture.FreePort()
            ' The process gets the port and the outbox path as its arguments, with the path quoted
            ' so that spaces stay inside one argument.
            mobj_Process = SqlServerFixture.StartStandIn("InterFax", iPort & " """ & Outbox & """")
            ' The address the process serves on, handed to ConfiguredDomain as InterFaxURL.
            Url = "http://127.0.0.1:" & iPort & "/dfs.asmx"
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The process is killed and given up to 5 seconds to exit before its outbox is deleted
            ' along with every file in it.
            mobj_Process.Kill()
            mobj_Process.WaitForExit(5000)
            If Directory.Exists(Outbox) Then Directory.Delete(Outbox, True)
        End Sub
    End Class

End Namespace
