/*
 * Posts exception records to the ExceptionLogs endpoint. The static LogAsync overloads start a
 * task that creates its own WebAPIClient, calls the matching Log through that client's
 * ExceptionLogger and disposes the client, so the caller returns without waiting. Each Log builds
 * an ExceptionLogDto and uses "smartclient" when the source is blank. It then blocks until the
 * POST completes and hands the reply to EnsureRequestSuccess.
 */
using System;
using System.Net.Http;
using System.Net.Http.Formatting;
using System.Net.Http.Headers;
using System.Threading.Tasks;
using TeltaTia;

namespace SyvaLio.ExceptionLogger
{
    public class ExceptionLoggerClient : EntityClient<int, ExceptionLogDto>
    {
        public static void LogAsync(string username, string formName, Exception exception, string source = "smartclient")
        {
            // The started task is neither awaited nor observed, so any exception thrown inside it
            // does not reach the caller.
            Task.Factory.StartNew(() =>
            {
                using (WebAPIClient api = new WebAPIClient())
                {
                    api.ExceptionLogger.Log(username, formName, exception, source);
                }
            });
        }

        public static void LogAsync(string errorDate, string username, string formName, string errorMessage, string innerException,
            string stackTrace, string source = "smartclient")
        {
            Task.Factory.StartNew(() =>
            {
                using (WebAPIClient api = new WebAPIClient())
                {
                    api.ExceptionLogger.Log(errorDate, username, formName, errorMessage, innerException, stackTrace, source);
                }
            });
        }

        public ExceptionLoggerClient(HttpClient httpClient)
            : base(httpClient, null)
        {

        }

        #region POST

        public void Log(string username, string formName, Exception exception, string source = "smartclient")
        {
            // A null exception is dropped without sending anything.
            if (exception == null) return;

            // ExtendedMessage takes exception.ToString(), which includes the type, message and
            // inner exceptions, while StackTrace holds only the trace.
            var t = HttpClient.PostAsJsonAsync("ExceptionLogs", new ExceptionLogDto
            {
                ExceptionDate = DateTime.Now,
                Source = String.IsNullOrWhiteSpace(source) ? "smartclient" : source,
                FormName = formName,
                Username = username,
                Message = exception.Message,
                ExtendedMessage = exception.ToString(),
                StackTrace = exception.StackTrace
            });
            HttpResponseMessage result = t.Result;
            EnsureRequestSuccess(result);
        }

        public void Log(string errorDate, string username, string formName, string errorMessage, string innerException,
            string stackTrace, string source = "smartclient")
        {
            // A blank message ends the call before any request is made.
            if (String.IsNullOrWhiteSpace(errorMessage)) return;

            DateTime dt = DateTime.Now;
            DateTime.TryParse(errorDate, out dt);
            
            var t = HttpClient.PostAsJsonAsync("ExceptionLogs", new ExceptionLogDto
            {
                ExceptionDate = dt,
                Source = String.IsNullOrWhiteSpace(source) ? "smartclient" : source,
                FormName = formName,
                Username = username,
                Message = errorMessage,
                ExtendedMessage = innerException,
                StackTrace = stackTrace
            });
            HttpResponseMessage result = t.Result;
            EnsureRequestSuccess(result);
        }

        #endregion POST
    }
}
