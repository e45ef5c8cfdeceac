/*
 * Holds one listing record with ids, a primary flag and two descriptions. Each property carries
 * WC_DataStructure(true), and each setter stores its field before raising OnPropertyChanged with
 * the property's name. Only System.ComponentModel is imported, because no date fields are used.
 */
using System.ComponentModel;

namespace TeltaTia
{
    // ******************************************************************************
    //' WC_ProfileHT_Listing Business Logic
    // ******************************************************************************
    public class WC_ProfileHT_Listing : WC_DataStructureBase
    {

        [WC_DataStructure(true)]
        public int ListingID
        {
            get { return mint_ListingID; }
            set { mint_ListingID = value; OnPropertyChanged(new PropertyChangedEventArgs("ListingID")); }
        }
        [WC_DataStructure(true)]
        public bool PrimaryListing
        {
            get { return mbol_PrimaryListing; }
            set { mbol_PrimaryListing = value; OnPropertyChanged(new PropertyChangedEventArgs("PrimaryListing")); }
        }
        /// <summary>
        /// CategoryID and SubCategoryID are stored separately and are not checked against each
        /// other.
        /// </summary>
        [WC_DataStructure(true)]
        public int CategoryID
        {
            get { return mint_CategoryID; }
            set { mint_CategoryID = value; OnPropertyChanged(new PropertyChangedEventArgs("CategoryID")); }
        }
        [WC_DataStructure(true)]
        public int SubCategoryID
        {
            get { return mint_SubCategoryID; }
            set { mint_SubCategoryID = value; OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryID")); }
        }
        /// <summary>
        /// Descr and ShortDescr are independent strings, and nothing keeps ShortDescr shorter than
        /// Descr.
        /// </summary>
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }
        [WC_DataStructure(true)]
        public string ShortDescr
        {
            get { return mstr_ShortDescr; }
            set { mstr_ShortDescr = value; OnPropertyChanged(new PropertyChangedEventArgs("ShortDescr")); }
        }

        // ******************************************************************************
        // ' Private Members
        // ******************************************************************************

        private int mint_ListingID = 0;
        /// <summary>
        /// Unlike the other flags in these classes, PrimaryListing defaults to true, so a new
        /// listing counts as primary until it is set to false.
        /// </summary>
        private bool mbol_PrimaryListing = true;
        private int mint_CategoryID = 0;
        private int mint_SubCategoryID = 0;
        private string mstr_Descr = "";
        private string mstr_ShortDescr = "";

    }
}
