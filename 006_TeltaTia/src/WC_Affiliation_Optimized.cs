/*
 * Serializable data holder adding a ProfileID to icon, icon-text and URL strings over
 * WC_DataStructureBase.
 */
using System;

namespace TeltaTia
{
    [Serializable()]
    public class WC_Affiliation_Optimized : WC_DataStructureBase
    {
        #region Properties

        /// <summary>
        /// An auto-property with no initializer, so it reads 0 until set; the three strings start
        /// null.
        /// </summary>
        public int ProfileID { get; set; }

        public string Icon { get; set; }

        public string IconText { get; set; }

        public string URL { get; set; }

        #endregion

    }
}
