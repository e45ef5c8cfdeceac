/*
 * Links an individual to a designation through IndividualID and DesignationID, with its own record
 * ID. ProfileName and Designation carry display text beside the IDs and, unlike the three ID
 * properties, are not marked WC_DataStructure(true). Every setter stores its value and then calls
 * OnPropertyChanged with the property's name.
 */
using Newtonsoft.Json;

namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for VertAptAssoc_ProfileType_Individual_Designation
    /// </summary>
    public class WC_VertAptAssoc_ProfileType_Individual_Designation : WC_DataStructureBase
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


        int mint_DesignationID = 0;
        [WC_DataStructure(true)]
        public int DesignationID
        {
             get { return mint_DesignationID; }
            set
            {
                mint_DesignationID = value;
                OnPropertyChanged("DesignationID");
            }
        }

        int mint_IndividualID = 0;
        [WC_DataStructure(true)]
        public int IndividualID
        {
            get { return mint_IndividualID; }
            set
            {
                mint_IndividualID = value;
                OnPropertyChanged("IndividualID");
            }
        }

        /// <summary>
        /// Display text only; nothing here derives it from IndividualID or updates it when that ID
        /// changes.
        /// </summary>
        string mstr_ProfileName = "";
        public string ProfileName
        {
            get { return mstr_ProfileName; }
            set
            {
                mstr_ProfileName = value;
                OnPropertyChanged("ProfileName");
            }
        }

        /// <summary>
        /// Likewise independent of DesignationID, so callers set both together.
        /// </summary>
        string mstr_Designation = "";
        public string Designation
        {
            get { return mstr_Designation; }
            set
            {
                mstr_Designation = value;
                OnPropertyChanged("Designation");
            }
        }
    }
}
