/*
 * Links an individual to an other-association entry through IndividualID and OtherAssociationID,
 * with its own record ID; only those three properties are marked WC_DataStructure(true).
 * OtherAssociation and ProfileName hold display text beside the IDs, and every setter stores its
 * value and then calls OnPropertyChanged with the property's name.
 */
namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for VertAptAssoc_ProfileType_Individual_OtherAssociation
    /// </summary>
    public class WC_VertAptAssoc_ProfileType_Individual_OtherAssociation : WC_DataStructureBase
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

        int mint_OtherAssociationID = 0;
        [WC_DataStructure(true)]
        public int OtherAssociationID
        {
            get { return mint_OtherAssociationID; }
            set
            {
                mint_OtherAssociationID = value;
                OnPropertyChanged("OtherAssociationID");
            }
        }

        /// <summary>
        /// Not derived from OtherAssociationID; a caller that changes the ID must also set this
        /// text, or the two disagree.
        /// </summary>
        string mstr_OtherAssociation = "";
        public string OtherAssociation
        {
            get { return mstr_OtherAssociation; }
            set
            {
                mstr_OtherAssociation = value;
                OnPropertyChanged("OtherAssociation");
            }
        }

        /// <summary>
        /// Likewise independent of IndividualID.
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
    }
}
