' Runs a small FTP server on the loopback interface so tests can exercise an FTP client against
' real sockets. The constructor binds a free port and starts an accept thread. Each connection
' gets its own thread running Serve, which keeps that session's current directory, login flag and
' pending passive listener. A client logs in, asks for PASV or EPSV, then sends one transfer
' command that uses that data listener. Files live under Root, which PutFile fills beforehand and
' Dispose deletes.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' A small FTP server on 127.0.0.1 for the tests: one user, files under a temporary folder, passive transfers
''' (PASV and EPSV), downloads (RETR), uploads (STOR), listings (LIST, NLST) and the commands a client asks on its way
''' there. It refuses TLS (AUTH), as a plain server does.
''' </summary>
Public Class FtpTestServer
    Implements IDisposable

    ''' <summary>
    ''' Bound to port 0, so the operating system picks a free port; stopping it in Dispose ends the
    ''' accept loop.
    ''' </summary>
    Private ReadOnly mobj_Listener As TcpListener
    Public ReadOnly Root As String
    Public ReadOnly Port As Integer
    ''' <summary>
    ''' Only Password is checked at login; any user name is accepted.
    ''' </summary>
    Public ReadOnly UserName As String = "web"
    Public ReadOnly Password As String = "secret"

    Public Sub New()
        ' A GUID in the folder name keeps parallel server instances from sharing files.
        Root = Path.Combine(Path.GetTempPath(), "ftp-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Root)
        mobj_Listener = New TcpListener(IPAddress.Loopback, 0)
        mobj_Listener.Start()
        ' Read after Start, because the port chosen for port 0 is known only once the listener is
        ' bound.
        Port = CType(mobj_Listener.LocalEndpoint, IPEndPoint).Port
        ' Accepts clients until Dispose stops the listener; the SocketException or
        ' ObjectDisposedException that AcceptTcpClient then throws ends the loop quietly.
        Dim accept As New Threading.Thread(
            Sub()
                Try
                    Do
                        Dim client As TcpClient = mobj_Listener.AcceptTcpClient()
                        Dim session As New Threading.Thread(Sub() Serve(client))
                        ' Background threads do not keep the test process alive if a client never
                        ' disconnects.
                        session.IsBackground = True
                        session.Start()
                    Loop
                Catch ex As SocketException
                Catch ex As ObjectDisposedException
                End Try
            End Sub)
        accept.IsBackground = True
        accept.Start()
    End Sub

    ''' <summary>Puts a file on the server, at a path such as "site/about.html".</summary>
    Public Sub PutFile(relativePath As String, text As String)
        ' Parent folders are created first, so "site/about.html" works on an empty Root.
        Dim full As String = Path.Combine(Root, relativePath.Replace("/"c, Path.DirectorySeparatorChar))
        Directory.CreateDirectory(Path.GetDirectoryName(full))
        File.WriteAllText(full, text)
    End Sub

    Private Function LocalPath(cwd As String, arg As String) As String
        ' A leading "/" makes arg absolute; otherwise it is joined to cwd, so cwd "/site" and arg
        ' "about.html" give "/site/about.html", which maps to Root/site/about.html.
        Dim p As String = If(arg.StartsWith("/"), arg, cwd.TrimEnd("/"c) & "/" & arg)
        Return Path.Combine(Root, p.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
    End Function

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
            Dim cwd As String = "/"
            Dim loggedIn As Boolean = False
            Dim pasv As TcpListener = Nothing
            ' The 220 greeting has to come first, because the client waits for it before sending
            ' USER.
            writer.WriteLine("220 Test FTP server ready")
            Try
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim space As Integer = line.IndexOf(" "c)
                    Dim cmd As String = If(space < 0, line, line.Substring(0, space)).ToUpperInvariant()
                    Dim arg As String = If(space < 0, "", line.Substring(space + 1))
                    ' Before login, only USER, PASS and QUIT are served. AUTH gets 504 so that a
                    ' client which tries TLS first can fall back to a plain session.
                    If Not loggedIn AndAlso cmd <> "USER" AndAlso cmd <> "PASS" AndAlso cmd <> "QUIT" Then
                        writer.WriteLine(If(cmd = "AUTH", "504 TLS is not offered", "530 Please log in"))
                        Continue Do
                    End If
                    Select Case cmd
                        Case "USER"
                            writer.WriteLine("331 Password required")
                        Case "PASS"
                            loggedIn = (arg = Password)
                            writer.WriteLine(If(loggedIn, "230 Logged in", "530 Login incorrect"))
                        Case "PWD", "XPWD"
                            writer.WriteLine("257 """ & cwd & """ is the current directory")
                        Case "CWD"
                            Dim target As String = If(arg.StartsWith("/"), arg, cwd.TrimEnd("/"c) & "/" & arg)
                            ' target is already absolute, so it is resolved from "/".
                            If Directory.Exists(LocalPath("/", target)) Then
                                ' Normalizes the path, so cwd "/" and arg "site/" give "/site".
                                cwd = "/" & target.Trim("/"c)
                                writer.WriteLine("250 Directory changed")
                            Else
                                writer.WriteLine("550 No such directory")
                            End If
                        Case "TYPE", "MODE", "STRU", "OPTS", "NOOP"
                            writer.WriteLine("200 OK")
                        Case "SYST"
                            writer.WriteLine("215 UNIX Type: L8")
                        Case "FEAT"
                            ' A FEAT reply spans several lines: "211-" opens it and "211 End"
                            ' closes it.
                            writer.WriteLine("211-Features:")
                            writer.WriteLine(" SIZE")
                            writer.WriteLine(" EPSV")
                            writer.WriteLine("211 End")
                        Case "SIZE"
                            Dim f As String = LocalPath(cwd, arg)
                            writer.WriteLine(If(File.Exists(f), "213 " & New FileInfo(f).Length, "550 No such file"))
                        Case "PASV", "EPSV"
                            ' Only one passive listener exists per session; a repeated PASV drops
                            ' the earlier one.
                            If pasv IsNot Nothing Then pasv.Stop()
                            pasv = New TcpListener(IPAddress.Loopback, 0)
                            pasv.Start()
                            Dim p As Integer = CType(pasv.LocalEndpoint, IPEndPoint).Port
                            ' PASV gives the port as two bytes: for port 50000, 50000 \ 256 = 195
                            ' and 50000 Mod 256 = 80, so the reply ends in "195,80". EPSV gives
                            ' the port as one number.
                            writer.WriteLine(If(cmd = "PASV", "227 Entering Passive Mode (127,0,0,1," & (p \ 256) & "," & (p Mod 256) & ")",
                                                "229 Entering Extended Passive Mode (|||" & p & "|)"))
                        Case "RETR", "LIST", "NLST", "STOR"
                            Dim f As String = LocalPath(cwd, If(cmd = "RETR" OrElse cmd = "STOR", arg, ""))
                            ' A transfer needs a passive listener from an earlier PASV or EPSV.
                            If pasv Is Nothing OrElse (cmd = "RETR" AndAlso Not File.Exists(f)) Then
                                writer.WriteLine("550 Not available")
                                Continue Do
                            End If
                            ' The 150 reply goes out before the data connection is accepted,
                            ' because the client connects only after it reads this reply.
                            writer.WriteLine("150 Opening data connection")
                            Using data As TcpClient = pasv.AcceptTcpClient(), ds As NetworkStream = data.GetStream()
                                If cmd = "STOR" Then
                                    Using fs As FileStream = File.Create(f)
                                        ' Reads until the client closes the data connection, which
                                        ' marks the end of an upload.
                                        ds.CopyTo(fs)
                                    End Using
                                Else
                                    Dim bytes As Byte()
                                    If cmd = "RETR" Then
                                        bytes = File.ReadAllBytes(f)
                                    Else
                                        ' NLST returns bare names. LIST returns Unix ls-style
                                        ' lines with a fixed date and zero size for folders.
                                        Dim names = Directory.GetFileSystemEntries(LocalPath(cwd, arg.Trim().TrimStart("-"c).Trim())).Select(
                                            Function(e) If(cmd = "NLST", Path.GetFileName(e),
                                                           If(Directory.Exists(e), "drwxr-xr-x", "-rw-r--r--") & " 1 ftp ftp " & If(File.Exists(e), New FileInfo(e).Length, 0) & " Jan 01 2026 " & Path.GetFileName(e)))
                                        ' The trailing CRLF is added only when the listing has
                                        ' entries, so an empty folder sends no bytes.
                                        bytes = Encoding.ASCII.GetBytes(String.Join(vbCrLf, names) & If(names.Any(), vbCrLf, ""))
                                    End If
                                    ds.Write(bytes, 0, bytes.Length)
                                End If
                            End Using
                            ' Each passive listener serves one transfer, so the next transfer
                            ' needs a new PASV or EPSV.
                            pasv.Stop()
                            pasv = Nothing
                            ' Sent after the Using block has closed the data connection, so the
                            ' client has all the data before it reads 226.
                            writer.WriteLine("226 Transfer complete")
                        Case "QUIT"
                            writer.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            writer.WriteLine("502 Command not implemented")
                    End Select
                Loop
            Catch ex As IOException
            Catch ex As SocketException
            Finally
                ' A session that ends by disconnect or error still releases its passive port.
                If pasv IsNot Nothing Then pasv.Stop()
            End Try
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobj_Listener.Stop()
        Try
            ' An IOException here leaves the folder in place instead of failing the test run.
            Directory.Delete(Root, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
