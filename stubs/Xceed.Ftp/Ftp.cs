// Stand-in for Xceed.Ftp (outside library, not available): FtpClient and its exceptions, handing the work on to FluentFTP.
using System;

namespace Xceed.Ftp
{
    /// <summary>
    /// Any key is stored and none is checked, unlike Xceed, which throws on an invalid key.
    /// </summary>
    public static class Licenser { public static string LicenseKey { get; set; } }

    public class FtpException : Exception
    {
        public FtpException(string message) : base(message) { }
        public FtpException(string message, Exception inner) : base(message, inner) { }
    }
    public class FtpAbortException : FtpException { public FtpAbortException(string m, Exception i = null) : base(m, i) { } }
    public class FtpInternalException : FtpException { public FtpInternalException(string m, Exception i = null) : base(m, i) { } }
    public class FtpInvalidStateException : FtpException { public FtpInvalidStateException(string m, Exception i = null) : base(m, i) { } }
    public class FtpIOException : FtpException { public FtpIOException(string m, Exception i = null) : base(m, i) { } }
    public class FtpReplyException : FtpException { public FtpReplyException(string m, Exception i = null) : base(m, i) { } }
    public class FtpSslException : FtpException { public FtpSslException(string m, Exception i = null) : base(m, i) { } }
    public class FtpTimeoutException : FtpException { public FtpTimeoutException(string m, Exception i = null) : base(m, i) { } }

    /// <summary>Connect(host) then Login(user, password), as in Xceed; the session is a FluentFTP client.</summary>
    public class FtpClient : IDisposable
    {
        private FluentFTP.FtpClient _client;
        private string _host; private int _port = 21;

        /// <summary>Seconds between keep-alive commands while idle.</summary>
        public int KeepAliveInterval { get; set; }
        /// <summary>Milliseconds to wait for the server.</summary>
        public int Timeout { get; set; } = 30000;
        public bool PassiveTransfer { get; set; } = true;
        public string ServerFolderSeparator { get; set; } = "/";
        public bool Connected => _client != null && _client.IsConnected;

        /// <summary>A host setting may name its port ("127.0.0.1:2121"), as the program's FTP URLs do.</summary>
        public void Connect(string hostName)
        {
            int colon = hostName == null ? -1 : hostName.LastIndexOf(':');
            if (colon > 0 && int.TryParse(hostName.Substring(colon + 1), out int port)) Connect(hostName.Substring(0, colon), port);
            else Connect(hostName, 21);
        }
        /// <summary>
        /// Only the host and port are stored and no connection is opened, so an unreachable host
        /// fails only at Login, unlike Xceed, where Connect opens the connection.
        /// </summary>
        public void Connect(string hostName, int port)
        {
            if (_client != null) throw new FtpInvalidStateException("Already connected.");
            _host = hostName; _port = port;
        }

        public void Login(string userName, string password)
        {
            if (_host == null) throw new FtpInvalidStateException("Connect must be called before Login.");
            var c = new FluentFTP.FtpClient(_host, userName, password, _port);
            c.Config.ConnectTimeout = Timeout; c.Config.ReadTimeout = Timeout; c.Config.DataConnectionConnectTimeout = Timeout;
            c.Config.DataConnectionType = PassiveTransfer ? FluentFTP.FtpDataConnectionType.AutoPassive : FluentFTP.FtpDataConnectionType.AutoActive;
            if (KeepAliveInterval > 0) c.Config.NoopInterval = KeepAliveInterval * 1000;
            Run(() => c.Connect());
            _client = c;
        }

        public string GetCurrentFolder() => Run(() => Session.GetWorkingDirectory());
        public void ChangeCurrentFolder(string folder) => Run(() => { Session.SetWorkingDirectory(folder); return 0; });

        public void Disconnect()
        {
            var c = _client; _client = null; _host = null;
            if (c == null) return;
            try { Run(() => { c.Disconnect(); return 0; }); } finally { c.Dispose(); }
        }
        public void Dispose() => Disconnect();

        private FluentFTP.FtpClient Session => _client ?? throw new FtpInvalidStateException("Not logged in.");

        /// <summary>Maps FluentFTP's and the socket's errors to the Xceed exception types the callers catch.</summary>
        private static T Run<T>(Func<T> f)
        {
            try { return f(); }
            catch (FtpException) { throw; }
            catch (TimeoutException ex) { throw new FtpTimeoutException(ex.Message, ex); }
            catch (FluentFTP.Exceptions.FtpAuthenticationException ex) { throw new FtpReplyException(ex.Message, ex); }
            catch (FluentFTP.Exceptions.FtpCommandException ex) { throw new FtpReplyException(ex.Message, ex); }
            catch (System.Security.Authentication.AuthenticationException ex) { throw new FtpSslException(ex.Message, ex); }
            catch (System.IO.IOException ex) { throw new FtpIOException(ex.Message, ex); }
            catch (System.Net.Sockets.SocketException ex) { throw new FtpIOException(ex.Message, ex); }
            catch (InvalidOperationException ex) { throw new FtpInvalidStateException(ex.Message, ex); }
            catch (Exception ex) { throw new FtpInternalException(ex.Message, ex); }
        }
        private static void Run(Action a) => Run(() => { a(); return 0; });
    }
}
