/*
 * Holds one record as thirteen settable properties, each backed by a private field with a non-null
 * default (empty string, 0 or false). Every setter writes its field and then calls the inherited
 * OnPropertyChanged with a PropertyChangedEventArgs naming that property. There is no check for an
 * unchanged value, so every assignment triggers the call even when the value is the same. Only
 * AffProID, AffCode and ProfileID carry WC_DataStructure(true). The class repeats all eleven
 * properties of WC_Affiliation and adds AffProID and ProfileID.
 */
namespace TeltaTia
{
    public class WC_AffPro : WC_DataStructureBase
    {
        //AffProID
        [WC_DataStructure(true)]
        public int AffProID
        {
            get { return this.mint_AffProID; }
            // The string passed to PropertyChangedEventArgs must match the property name exactly;
            // renaming AffProID without updating this literal would send the call under the old
            // name.
            set { this.mint_AffProID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffProID")); }
        }
        private int mint_AffProID = 0;

        //AffCode
        [WC_DataStructure(true)]
        public string AffCode
        {
            get { return this.mstr_AffCode; }
            // Setting null is not blocked, so the empty-string default lasts only until a caller
            // assigns null.
            set { this.mstr_AffCode = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffCode")); }
        }
        private string mstr_AffCode = "";

        //ProfileID
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return this.mint_ProfileID; }
            set { this.mint_ProfileID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProfileID")); }
        }
        /// <summary>
        /// The field starts at 0, the same value an unassigned int would have, so 0 cannot tell an
        /// unset ProfileID from one explicitly set to 0.
        /// </summary>
        private int mint_ProfileID = 0;

        //AffID
        public int AffID
        {
            // None of the properties from AffID down carry the WC_DataStructure attribute, unlike
            // the three above and unlike every property of WC_Affiliation.
            get { return this.mint_AffID; }
            set { this.mint_AffID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffID")); }
        }
        private int mint_AffID = 0;

        //Descr
        public string Descr
        {
            get { return this.mstr_Descr; }
            set { this.mstr_Descr = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr")); }
        }
        private string mstr_Descr = "";

        //PublicDisplay
        public bool PublicDisplay
        {
            get { return this.mbol_PublicDisplay; }
            set { this.mbol_PublicDisplay = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PublicDisplay")); }
        }
        /// <summary>
        /// PublicDisplay, ListIsAvailableOnWebsite, IsAffinity and IsEntity all start false. They
        /// are independent fields, and nothing here stops IsAffinity and IsEntity from both being
        /// true.
        /// </summary>
        private bool mbol_PublicDisplay = false;

        //Icon
        public string Icon
        {
            get { return this.mstr_Icon; }
            set { this.mstr_Icon = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Icon")); }
        }
        private string mstr_Icon = "";

        //AffCodeTypeID
        public int AffCodeTypeID
        {
            get { return this.mint_AffCodeTypeID; }
            set { this.mint_AffCodeTypeID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffCodeTypeID")); }
        }
        private int mint_AffCodeTypeID = 0;

        //IconText
        public string IconText
        {
            get { return this.mstr_IconText; }
            set { this.mstr_IconText = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IconText")); }
        }
        private string mstr_IconText = "";

        //IconURL
        public string IconURL
        {
            get { return this.mstr_IconURL; }
            set { this.mstr_IconURL = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IconURL")); }
        }
        private string mstr_IconURL = "";

        //ListIsAvailableOnWebsite
        public bool ListIsAvailableOnWebsite
        {
            get { return this.mbol_ListIsAvailableOnWebsite; }
            set { this.mbol_ListIsAvailableOnWebsite = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListIsAvailableOnWebsite")); }
        }
        private bool mbol_ListIsAvailableOnWebsite = false;

        //IsAffinity
        public bool IsAffinity
        {
            get { return this.mbol_IsAffinity; }
            set { this.mbol_IsAffinity = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsAffinity")); }
        }
        private bool mbol_IsAffinity = false;

        //IsEntity
        public bool IsEntity
        {
            get { return this.mbol_IsEntity; }
            set { this.mbol_IsEntity = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsEntity")); }
        }
        private bool mbol_IsEntity = false;


    }
}
