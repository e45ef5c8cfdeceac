/*
 * Carries one logged exception with its request context, messages and stack trace. Every string
 * defaults to empty, and ExceptionDate takes the local clock time when the object is constructed.
 */
using System;

namespace TeltaTia
{
    public class ExceptionLogDto
    {
        public int ID { get; set; } = 0;
        public string Source { get; set; } = "";
        public string FormName { get; set; } = "";
        public string Username { get; set; } = "";
        public string Url { get; set; } = "";
        public string HttpMethod { get; set; } = "";
        public string RequestBody { get; set; } = "";
        public string Message { get; set; } = "";
        public string ExtendedMessage { get; set; } = "";
        public string StackTrace { get; set; } = "";
        public DateTime ExceptionDate { get; set; } = DateTime.Now;
    }
}
