using System;

namespace TeltaTia
{
    /// <summary>
    /// Data type that holds a single parameter
    /// </summary>
    public class WC_NameValueValue : WC_DataStructureBase
    {
        #region Member variables

        /// <summary>Value of Name</summary>
        /// <remarks></remarks>
        private string mstr_Name = "";
        /// <summary>Value of Value1</summary>
        /// <remarks></remarks>
        private Object mobj_Value1 = null;
        /// <summary>Value of Value2</summary>
        /// <remarks></remarks>
        private Object mobj_Value2 = null;

        #endregion

        /// <summary>
        /// Value of Name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public string Name
        {
            // None of the setters in this class raise change notifications. Name starts as an
            // empty string.
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
            }
        }

        /// <summary>
        /// Value of Value1
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public Object Value1
        {
            // Value1 and Value2 are typed as Object, so value types are boxed. Each stays null
            // until assigned.
            get { return mobj_Value1; }
            set
            {
                mobj_Value1 = value;
            }
        }
        /// <summary>
        /// Value of Value2
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public Object Value2
        {
            get { return mobj_Value2; }
            set
            {
                mobj_Value2 = value;
            }
        }

        /// <summary>
        /// Constructor
        /// </summary>
        /// <remarks></remarks>
        public WC_NameValueValue()
        { 
        }
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <remarks></remarks>
        public WC_NameValueValue(string Name)
        {
            // Each constructor writes the fields directly. Values not passed keep their null
            // defaults, and a null Name replaces the empty-string default.
            mstr_Name = Name;
        }
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <param name="Value1"></param>
        /// <remarks></remarks>
        public WC_NameValueValue(string Name, Object Value1)
        {
            mstr_Name = Name;
            mobj_Value1 = Value1;
        }
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <param name="Value1"></param>
        /// <param name="Value2"></param>
        /// <remarks></remarks>
        public WC_NameValueValue(string Name, Object Value1, Object Value2)
        {
            // Sets all three fields. Arguments are stored as passed, with no checks.
            mstr_Name = Name;
            mobj_Value1 = Value1;
            mobj_Value2 = Value2;
        }
    }
}
