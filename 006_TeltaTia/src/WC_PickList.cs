using System;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Basic data type used to store contents of a standard lookup table in which we store a unique ID, and a descriptive label
    /// </summary>
    public class WC_PickList : WC_DataStructureBase
    {
        #region Member variables

        /// <summary>
        /// IDs default to 0 and descriptions to empty strings. RelatedID and RelatedDescription
        /// remain at those defaults when no related entry is set.
        /// </summary>
        private int mint_ID = 0;
        private int mint_RelatedID = 0;
        private String mstr_Description = "";
        private String mstr_RelatedDescription = "";
        
        #endregion

        /// <summary>
        /// Identifying value 
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public int ID
        {
            get { return mint_ID; }
            set
            { 
                // None of the setters in this class raise change notifications.
                mint_ID = value; 
            }
        }
        /// <summary>
        /// Related identifying value 
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public int  RelatedID
        {
            get { return mint_RelatedID; }
            set
            { 
                mint_RelatedID = value; 
            }
        }
        /// <summary>
        /// Display name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public String Description
        {
            get { return mstr_Description; }
            set
            { 
                mstr_Description = value; 
            }
        }
        /// <summary>
        /// Related display name
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public String RelatedDescription
        {
            get { return mstr_RelatedDescription; }
            set
            { 
                mstr_RelatedDescription = value; 
            }
        }

        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_PickList(){}

    }

}
