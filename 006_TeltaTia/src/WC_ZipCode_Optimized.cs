/*
 * Serializable data holder for an icon, its text and a URL, inheriting from WC_DataStructureBase.
 */
using System;

namespace TeltaTia
{
    [Serializable()]
    public class WC_ZipCode_Optimized : WC_DataStructureBase
    {
        #region Properties


        /// <summary>
        /// Icon, IconText and URL are uninitialized auto-properties that read null until a caller
        /// assigns them.
        /// </summary>
        public string Icon { get; set; }

        public string IconText { get; set; }

        public string URL { get; set; }


        #endregion
    }
}
