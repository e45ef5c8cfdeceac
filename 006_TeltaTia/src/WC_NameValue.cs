using System;

namespace TeltaTia
{
    /// <summary>
    ///  Name Value data type
    /// </summary>
    /// <remarks></remarks>
    public class WC_NameValue : WC_DataStructureBase
    {
        /// <summary>
        /// Internal value
        /// </summary>
        /// <remarks></remarks>
        private string mstr_Name = "";
        /// <summary>
        /// Internal value
        /// </summary>
        private object mobj_Value = null;
        #region Member variables
    
        /// <summary>
        /// Name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public string Name
        {
            // Name and Value raise no change notifications. Name starts as an empty string and
            // Value as null.
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
            }
        }

        /// <summary>
        /// Value
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public object Value
        {
            get { return mobj_Value; }
            set
            {
                mobj_Value = value;
            }
        }

        /// <summary>
        /// Default constructor
        /// </summary>
        /// <remarks></remarks>
        public WC_NameValue()
        { 
        }
        /// <summary>
        /// Constructor using parameters to populate class properties
        /// </summary>
        /// <param name="Name"></param>
        /// <param name="Value"></param>
        /// <remarks></remarks>
        public WC_NameValue(string Name, Object Value)
        {
            // The constructor writes the fields directly. Passing null for Name replaces the
            // empty-string default with null.
            mstr_Name = Name;
            mobj_Value = Value;
        }

        #endregion
    }
}
