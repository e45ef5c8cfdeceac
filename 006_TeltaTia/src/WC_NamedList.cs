using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// List with a name to it
    /// </summary>
    /// <typeparam name="T"></typeparam>
    public class WC_NamedList<T> : List<T>
    {
        /// <summary>Value of Name</summary>
        /// <remarks></remarks>
        private String mstr_Name = "";
        #region Member variables

        #endregion

        /// <summary>
        /// Value of Name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public String Name
        {
            // Name is separate from the list contents. Clearing or adding items leaves it
            // unchanged. It starts as an empty string.
            get { return mstr_Name; }
            set
            {
                // No change notification is raised, because this class derives from List<T>.
                mstr_Name = value;
            }
        }
    }

}
