using System;

namespace TeltaTia
{
    /// <summary>
    /// Data type that holds a single parameter
    /// </summary>
    public class WC_NameValueValueValue : WC_DataStructureBase
    {
        /// <summary>Value of Name</summary>
        /// <remarks></remarks>
        private String mstr_Name = "";
        /// <summary>Value of Value1</summary>
        /// <remarks></remarks>
        private Object mobj_Value1 = null;
        /// <summary>Value of Value2</summary>
        /// <remarks></remarks>
        private Object mobj_Value2 = null;
        /// <summary>Value of Value3</summary>
        /// <remarks></remarks>
        private Object mobj_Value3 = null;

        /// <summary>
        /// Value of Name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public String Name
        {
            // None of the setters in this class raise change notifications.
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
            // Value1, Value2 and Value3 are typed as Object, so value types are boxed. Each stays
            // null until assigned.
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
        /// Value of Value3
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        /// <remarks></remarks>
        public Object Value3
        {
            get { return mobj_Value3; }
            set
            {
                mobj_Value3 = value;
            }
        }

        /// <summary>
        /// Constructor
        /// </summary>
        /// <remarks></remarks>
        public WC_NameValueValueValue()
        { 
        }
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <remarks></remarks>
        public WC_NameValueValueValue(string Name)
        {
            // Each constructor writes the fields directly. Values not passed keep their defaults:
            // Name is an empty string and the values are null.
            mstr_Name = Name;
        }
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <param name="Value1"></param>
        /// <remarks></remarks>
        public WC_NameValueValueValue(string Name, Object Value1)
        {
            // Passing null for Name replaces the empty-string default with null.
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
        public WC_NameValueValueValue(string Name, Object Value1, Object Value2)
        {
            // Value3 stays null here; only the four-argument constructor sets it.
            mstr_Name = Name;
            mobj_Value1 = Value1;
            mobj_Value2 = Value2;
        }
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="Name"></param>
        /// <param name="Value1"></param>
        /// <param name="Value2"></param>
        /// <param name="Value3"></param>
        /// <remarks></remarks>
        public WC_NameValueValueValue(string Name, Object Value1, Object Value2, Object Value3)
        {
            // Sets all four fields. Arguments are stored as passed, with no checks.
            mstr_Name = Name;
            mobj_Value1 = Value1;
            mobj_Value2 = Value2;
            mobj_Value3 = Value3;
        }

    }

}
