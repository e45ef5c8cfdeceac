using System;

namespace TeltaTia
{
    /// <summary>
    ///  Data type that holds a name, alternate name, and value
    /// </summary>
    /// <remarks></remarks>
    public class WC_NameNameValue : WC_DataStructureBase
    {
        #region Member variables
    
        /// <summary>
        /// Name and AlternateName start as empty strings and Value as null. None of the setters
        /// raise change notifications.
        /// </summary>
        private string mstr_Name = "";
        private string mstr_AlternateName = "";
        private object mobj_Value = null;
       
        #endregion

        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_NameNameValue()
        { 
        }

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <param name="AlternateName"></param>
        /// <param name="Value"></param>
        public WC_NameNameValue(string Name, string AlternateName, Object Value)
        {
            // Arguments are stored as passed. Null names replace the empty-string defaults.
            mstr_Name = Name;
            mstr_AlternateName = AlternateName;
            mobj_Value = Value;
        }

        /// <summary>
        /// Value of name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public string Name
        {
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
            }
        }

        /// <summary>
        /// Value of alternate name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public string AlternateName
        {
            // Kept separately from Name; nothing here keeps the two in step.
            get { return mstr_AlternateName; }
            set
            {
                mstr_AlternateName = value;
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
            // Typed as object, so value types are boxed.
            get { return mobj_Value; }
            set
            {
                mobj_Value = value;
            }
        }


    }
}
