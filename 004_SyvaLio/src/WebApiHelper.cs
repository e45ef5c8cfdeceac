using BelreNo;

namespace SyvaLio
{
    /// <summary>
    /// Writes each Web API request URL to the program's log when the environment enables logging.
    /// </summary>
    public class WebApiHelper
    {
        public void LogRequestIfNecessary(string requestUrl)
        {
            if (new WC_EnvironmentManager().GetEnvironmentConfig().LoggingEnabled)
            {
                new WC_LogManager().Debug("Web API request: " + requestUrl);
            }
        }
    }
}
