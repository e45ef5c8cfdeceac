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

        Private ReadOnly mobj_Domain As AppDomain
        Private ReadOnly mstr_ConfigFile As String

        Public Sub New(ByVal SmtpPort As Integer, ByVal InterFaxURL As String)
            mstr_ConfigFile = Path.Combine(Path.GetTempPath(), "WCCommTests_" & Guid.NewGuid().ToString("N") & ".config")
            File.WriteAllText(mstr_ConfigFile,
                "<?xml version=""1.0"" encoding=""utf-8""?><configuration><appSettings>" &
                "<add key=""SMTPSERVER"" value=""127.0.0.1"" />" &
                "<add key=""DisableAdminEmails"" value=""True"" />" &
                "<add key=""InterFaxURL"" value=""" & InterFaxURL & """ />" &
                "</appSettings><system.net><mailSettings><smtp><network host=""127.0.0.1"" port=""" & SmtpPort.ToString() & """ /></smtp></mailSettings></system.net></configuration>")
            Dim setup As New AppDomainSetup()
            setup.ApplicationBase = Path.GetDirectoryName(New Uri(GetType(ConfiguredDomain).Assembly.CodeBase).LocalPath)
            setup.ConfigurationFile = mstr_ConfigFile
            mobj_Domain = AppDomain.CreateDomain("WCCommTests", Nothing, setup)
        End Sub

        Public Function CreateWorker() As Worker
            Return CType(mobj_Domain.CreateInstanceAndUnwrap(GetType(Worker).Assembly.FullName, GetType(Worker).FullName), Worker)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            AppDomain.Unload(mobj_Domain)
            File.Delete(mstr_ConfigFile)
        End Sub

        ''' <summary>
        ''' Lives in the configured AppDomain and drives WC_Comm there as WC_Communication.SendMessages does.
        ''' </summary>
        Public Class Worker
            Inherits MarshalByRefObject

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

            Public Function SendFax(ByVal FaxNumber As String, ByVal FilePath As String, ByVal Subject As String) As String
                Dim objFax As New WC_Comm.WC_Fax
                Return objFax.SendFax("", FaxNumber, FilePath, New FileInfo(FilePath).Length.ToString(), Subject, False)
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
            mobj_Listener = New TcpListener(IPAddress.Loopback, 0)
            mobj_Listener.Start()
            mobj_Thread = New Thread(AddressOf Serve)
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
            mobj_Thread.Join(WaitMilliseconds)
            SyncLock mobj_Received
                Return mobj_Received.ToString()
            End SyncLock
        End Function

        Private Sub Serve()
            Try
                Using client As TcpClient = mobj_Listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim writer As New StreamWriter(stream, Encoding.ASCII)
                    writer.NewLine = vbCrLf
                    writer.AutoFlush = True
                    writer.WriteLine("220 localhost")
                    Dim inData As Boolean = False
                    Do
                        Dim line As String = reader.ReadLine()
                        If line Is Nothing Then Exit Do
                        SyncLock mobj_Received
                            mobj_Received.AppendLine(line)
                        End SyncLock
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
            mobj_Listener.Stop()
        End Sub
    End Class

    ''' <summary>
    ''' A fax web service on 127.0.0.1 that answers one SOAP request with a fixed transaction ID and
    ''' keeps the request.
    ''' </summary>
    Public NotInheritable Class TinyFaxService
        Implements IDisposable

        Private ReadOnly mobj_Listener As HttpListener
        Private ReadOnly mobj_Thread As Thread
        Private ReadOnly mlng_TransactionID As Long
        Public ReadOnly Url As String
        Public RequestSoapAction As String = ""
        Public RequestBody As String = ""

        Public Sub New(ByVal TransactionID As Long)
            mlng_TransactionID = TransactionID
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim iPort As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Url = "http://127.0.0.1:" & iPort.ToString() & "/webservice/dfs.asmx"
            mobj_Listener = New HttpListener()
            mobj_Listener.Prefixes.Add("http://127.0.0.1:" & iPort.ToString() & "/")
            mobj_Listener.Start()
            mobj_Thread = New Thread(AddressOf Serve)
            mobj_Thread.IsBackground = True
            mobj_Thread.Start()
        End Sub

        Public Sub WaitForRequest(ByVal WaitMilliseconds As Integer)
            mobj_Thread.Join(WaitMilliseconds)
        End Sub

        Private Sub Serve()
            Try
                Dim context As HttpListenerContext = mobj_Listener.GetContext()
                RequestSoapAction = context.Request.Headers("SOAPAction")
                Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                    RequestBody = reader.ReadToEnd()
                End Using
                Dim answer As Byte() = Encoding.UTF8.GetBytes(
                    "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                    "<SendfaxExResponse xmlns=""http://www.interfax.cc""><SendfaxExResult>" & mlng_TransactionID.ToString() & "</SendfaxExResult></SendfaxExResponse>" &
                    "</soap:Body></soap:Envelope>")
                context.Response.ContentType = "text/xml; charset=utf-8"
                context.Response.ContentLength64 = answer.Length
                context.Response.OutputStream.Write(answer, 0, answer.Length)
                context.Response.Close()
            Catch ex As HttpListenerException
                ' Stopped before a request came.
            Catch ex As ObjectDisposedException
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mobj_Listener.Close()
        End Sub
    End Class

End Namespace
