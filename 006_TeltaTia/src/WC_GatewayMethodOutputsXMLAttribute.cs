using System;

namespace TeltaTia
{
    /// <summary>
    /// This attribute doesn't do anything.
    /// </summary>
    [AttributeUsage(AttributeTargets.All)]
    public class WC_GatewayMethodOutputsXMLAttribute : Attribute
    {
        /// <summary>
        /// Marker only; it carries no data.
        /// </summary>
        public WC_GatewayMethodOutputsXMLAttribute()
        {

        }

    }
}
