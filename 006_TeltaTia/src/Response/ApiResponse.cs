namespace TeltaTia.Response
{
    /// <summary>
    /// Outcome of a web API call that returns no data: Error is set when it failed, with the reason
    /// in Message.
    /// </summary>
    public class ApiResponse
    {
        public bool Error { get; set; }
        public string Message { get; set; }
    }
}
