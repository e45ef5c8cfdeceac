/*
 * Holds a profile image record: its own ID, the ProfileID it belongs to, and a relative and a full
 * URL. Each property is marked WC_DataStructure(true), and its setter stores the value and then
 * calls OnPropertyChanged with the property's name.
 */
using Newtonsoft.Json;

namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for ProfileImage
    /// </summary>
    public class WC_ProfileImage : WC_DataStructureBase
    {
        int mint_ID = 0;
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set { this.mint_ID = value; OnPropertyChanged("ID"); }
        }

        int mint_ProfileID = 0;
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set { this.mint_ProfileID = value; OnPropertyChanged("ProfileID"); }
        }

        /// <summary>
        /// Both URLs start empty and are set separately; nothing here keeps RelURL and FullURL in
        /// step.
        /// </summary>
        string mstr_RelURL = "";
        [WC_DataStructure(true)]
        public string RelURL
        {
            get { return mstr_RelURL; }
            set { this.mstr_RelURL = value; OnPropertyChanged("RelURL"); }
        }

        string mstr_FullURL = "";
        [WC_DataStructure(true)]
        public string FullURL
        {
            get { return mstr_FullURL; }
            set { this.mstr_FullURL = value; OnPropertyChanged("FullURL"); }
        }
    }
}
