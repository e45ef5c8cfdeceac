
/*
 * Holds one profile's setting for an optional revenue item as a set of bindable fields. Each value
 * is kept in a private backing field, and most setters then announce the change through the base
 * class's OnPropertyChanged. OptedIn and OptedOut are kept as complements by their setters, so
 * assigning either one rewrites both. IsOptional and Overridden simply store the value and send no
 * change notice.
 */
namespace TeltaTia
{
    public class WC_OptionalRevenueItemSetting : WC_DataStructureBase
    {

        private int mint_ID = 0;
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set
            {
                mint_ID = value;
                OnPropertyChanged(nameof(ID));
            }
        }
        private int mint_ProfileID = 0;
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(nameof(ProfileID));
            }
        }
        private int mint_RevenueItemsOptionalID = 0;
        [WC_DataStructure(true)]
        public int RevenueItemsOptionalID
        {
            get { return mint_RevenueItemsOptionalID; }
            set
            {
                mint_RevenueItemsOptionalID = value;
                OnPropertyChanged(nameof(RevenueItemsOptionalID));
            }
        }
        /// <summary>
        /// Both flags start false, a state neither setter can produce; after the first assignment
        /// to either one, exactly one of the pair is true.
        /// </summary>
        private bool mbol_OptedIn = false;
        [WC_DataStructure(true)]
        public bool OptedIn
        {
            get => mbol_OptedIn;
            set
            {
                mbol_OptedIn = value;
                // This writes the other backing field directly, so only OptedIn is announced:
                // setting OptedIn = false leaves OptedOut true, but no notice goes out for
                // OptedOut.
                mbol_OptedOut = !value;
                OnPropertyChanged(nameof(OptedIn));
            }
        }
        private bool mbol_OptedOut = false;
        [WC_DataStructure(true)]
        public bool OptedOut
        {
            get => mbol_OptedOut;
            set
            {
                mbol_OptedOut = value;
                mbol_OptedIn = !value;
                OnPropertyChanged(nameof(OptedOut));
            }
        }
        private decimal mdec_CustomAmount;
        [WC_DataStructure(true)]
        public decimal CustomAmount
        {
            get => mdec_CustomAmount;
            set
            {
                mdec_CustomAmount = value;
                OnPropertyChanged(nameof(CustomAmount));
            }
        }
        private bool mbol_IsOptional;
        [WC_DataStructure(true)]
        public bool IsOptional { get => mbol_IsOptional; set => mbol_IsOptional = value; }
        private bool mbol_Overridden;
        [WC_DataStructure(true)]
        public bool Overridden { get => mbol_Overridden; set => mbol_Overridden = value; }

    }
}
