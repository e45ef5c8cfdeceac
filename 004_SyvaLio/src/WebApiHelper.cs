using BelreNo;

namespace SyvaLio
{
    /// <summary>
    /// Writes each Web API request URL to the program's log when the environment enables logging.
    /// The environment file is read once, when the helper is made, not on every request.
    /// </summary>
    public class WebApiHelper
    {
        private readonly bool mbol_loggingEnabled = new WC_EnvironmentManager().GetEnvironmentConfig().LoggingEnabled;

        public void LogRequestIfNecessary(string requestUrl)
        {
            if (mbol_loggingEnabled)
            {
                new WC_LogManager().Debug("Web API request: " + requestUrl);
            }
        }
    }
}
