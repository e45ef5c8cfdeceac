namespace TeltaTia.Notification
{
    /// <summary>
    /// A message from the web service to the desktop program's users. Action "close" asks the
    /// program to close once the message has been shown.
    /// </summary>
    public class WC_Notification
    {
        public int NotificationId { get; set; }
        public string Message { get; set; }
        public string MessageInHtml { get; set; }
        public string Action { get; set; }
        /// <summary>A withdrawn notification; the program shows none that is inactive.</summary>
        public bool Inactive { get; set; }
    }
}
