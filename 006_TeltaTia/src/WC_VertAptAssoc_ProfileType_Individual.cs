/*
 * Holds the individual-type details of a profile: its own ID, the owning ProfileID, a nickname,
 * the date the person entered the industry, and two collections of linked designations and other
 * associations. The scalar setters store the value and then call OnPropertyChanged with the
 * property's name. The two collection setters only replace the reference and raise no
 * notification. All six properties are marked WC_DataStructure(true).
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for VertAptAssoc_ProfileType_Individual
    /// </summary>
    public class WC_VertAptAssoc_ProfileType_Individual : WC_DataStructureBase
    {
        
        int mint_ID = 0;
         [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set
            {
                mint_ID = value;
                OnPropertyChanged("ID");
            }
        }

        int mint_ProfileID = 0;
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged("ProfileID");
            }
        }

        string mstr_NickName = "";
        [WC_DataStructure(true)]
        public string NickName
        {
            get { return mstr_NickName; }
            set
            {
                mstr_NickName = value;
                OnPropertyChanged("NickName");
            }
        }

        /// <summary>
        /// Defaults to the local date at midnight when the object is created, so an unset value
        /// still reads as a real date.
        /// </summary>
        DateTime mdte_DateEnteredIndustry = DateTime.Today;
        /// <summary>
        /// Date Entered the Industry
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateEnteredIndustry
        {
            get 
            { 
                return mdte_DateEnteredIndustry; 
            }
            set
            {
                mdte_DateEnteredIndustry = value;
                OnPropertyChanged("DateEnteredIndustry");
            }
        }


        /// <summary>
        /// Starts as an empty List, so a new object yields no items rather than null; assigning
        /// null through the setter stores null.
        /// </summary>
        private IEnumerable<WC_VertAptAssoc_ProfileType_Individual_Designation> mlst_Designations = new List<WC_VertAptAssoc_ProfileType_Individual_Designation>();
        [WC_DataStructure(true)]
        public IEnumerable<WC_VertAptAssoc_ProfileType_Individual_Designation> Designations
        {
            get { return mlst_Designations; }
            set { mlst_Designations = value; }
        }

        /// <summary>
        /// Same empty-list default as Designations; adding or removing items in the held collection
        /// raises no notification from this class.
        /// </summary>
        private IEnumerable<WC_VertAptAssoc_ProfileType_Individual_OtherAssociation> mlst_OtherAssociations = new List<WC_VertAptAssoc_ProfileType_Individual_OtherAssociation>();
        [WC_DataStructure(true)]
        public IEnumerable<WC_VertAptAssoc_ProfileType_Individual_OtherAssociation> OtherAssociations
        {
            get { return mlst_OtherAssociations; }
            set { mlst_OtherAssociations = value; }
        }
    }
}
