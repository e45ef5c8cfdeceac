/*
 * Serializable data holder adding a ProfileID to icon, icon-text and URL strings over
 * WC_DataStructureBase.
 */
using System;

namespace TeltaTia
{
    [Serializable()]
    public class WC_Coupon_Optimized : WC_DataStructureBase
    {
        #region Properties

        /// <summary>
        /// Reads 0 until set, while Icon, IconText and URL start null because none has an
        /// initializer.
        /// </summary>
        public int ProfileID { get; set; }

        public string Icon { get; set; }

        public string IconText { get; set; }

        public string URL { get; set; }

        #endregion

    }
}
