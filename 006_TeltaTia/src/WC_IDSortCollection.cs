using System;

namespace TeltaTia
{
    /// <summary>
    /// Holds a single entry: one ID plus up to five sort values of any type.
    /// </summary>
    public class WC_IDSortCollection : WC_DataStructureBase
    {
        #region Member variables

        private Int32 mint_ID = 0;
        /// <summary>
        /// Sort values default to null and are typed as Object. Value types are boxed, and any
        /// ordering between them is left to the caller.
        /// </summary>
        private Object mobj_SortValue1 = null;
        private Object mobj_SortValue2 = null;
        private Object mobj_SortValue3 = null;
        private Object mobj_SortValue4 = null;
        private Object mobj_SortValue5 = null;
        
        #endregion

        /// <summary>
        /// ID
        /// </summary>
        public Int32 ID
        {
            get { return mint_ID; }
            set
            { 
                // None of the setters in this class raise change notifications.
                mint_ID = value; 
            }
        }
        /// <summary>
        /// Store value of sort field #1
        /// </summary>
        public Object SortValue1
        {
            get { return mobj_SortValue1; }
            set
            {
                mobj_SortValue1 = value; 
            }
        }
        /// <summary>
        /// Store value of sort field #2
        /// </summary>
        public Object SortValue2
        {
            get { return mobj_SortValue2; }
            set
            {
                mobj_SortValue2 = value; 
            }
        }
        /// <summary>
        /// Store value of sort field #3
        /// </summary>
        public Object SortValue3
        {
            get { return mobj_SortValue3; }
            set
            {
                mobj_SortValue3 = value; 
            }
        }
        /// <summary>
        /// Store value of sort field #4
        /// </summary>
        public Object SortValue4
        {
            get { return mobj_SortValue4; }
            set
            {
                mobj_SortValue4 = value; 
            }
        }
        /// <summary>
        /// Store value of sort field #5
        /// </summary>
        public Object SortValue5
        {
            get { return mobj_SortValue5; }
            set
            {
                mobj_SortValue5 = value; 
            }
        }
    }
}
