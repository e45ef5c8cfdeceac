/*
 * Holds one record of eleven properties, each a private field with a default of empty string, 0 or
 * false. Each property's setter stores the value and then calls the inherited OnPropertyChanged
 * with the property's name. WC_AffPro repeats all of these fields and adds AffProID and ProfileID,
 * but here every property carries WC_DataStructure(true). Setters do not compare old and new
 * values, so assigning an identical value still makes the call.
 */
namespace TeltaTia
{
    public class WC_Affiliation : WC_DataStructureBase
    {
        //AffID
        [WC_DataStructure(true)]
        public int AffID
        {
            get { return this.mint_AffID; }
            // The literal "AffID" must stay in step with the property name, and the same pairing
            // holds for every setter in this class.
            set { this.mint_AffID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffID")); }
        }
        private int mint_AffID = 0;

        //AffCode
        [WC_DataStructure(true)]
        public string AffCode
        {
            get { return this.mstr_AffCode; }
            // No null check is made, so the empty-string default of AffCode, Descr, Icon, IconText
            // and IconURL can be replaced by null.
            set { this.mstr_AffCode = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffCode")); }
        }
        private string mstr_AffCode = "";

        //Descr
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return this.mstr_Descr; }
            set { this.mstr_Descr = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr")); }
        }
        private string mstr_Descr = "";

        //PublicDisplay
        [WC_DataStructure(true)]
        public bool PublicDisplay
        {
            get { return this.mbol_PublicDisplay; }
            set { this.mbol_PublicDisplay = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PublicDisplay")); }
        }
        private bool mbol_PublicDisplay = false;

        //Icon
        [WC_DataStructure(true)]
        public string Icon
        {
            get { return this.mstr_Icon; }
            set { this.mstr_Icon = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Icon")); }
        }
        private string mstr_Icon = "";

        //AffCodeTypeID
        [WC_DataStructure(true)]
        public int AffCodeTypeID
        {
            get { return this.mint_AffCodeTypeID; }
            // Kept as a plain int. Nothing here checks it against a set of types, so any value,
            // including 0 or a negative number, is accepted.
            set { this.mint_AffCodeTypeID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AffCodeTypeID")); }
        }
        private int mint_AffCodeTypeID = 0;

        //IconText
        [WC_DataStructure(true)]
        public string IconText
        {
            get { return this.mstr_IconText; }
            set { this.mstr_IconText = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IconText")); }
        }
        private string mstr_IconText = "";

        //IconURL
        [WC_DataStructure(true)]
        public string IconURL
        {
            get { return this.mstr_IconURL; }
            set { this.mstr_IconURL = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IconURL")); }
        }
        private string mstr_IconURL = "";

        //ListIsAvailableOnWebsite
        [WC_DataStructure(true)]
        public bool ListIsAvailableOnWebsite
        {
            get { return this.mbol_ListIsAvailableOnWebsite; }
            set { this.mbol_ListIsAvailableOnWebsite = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ListIsAvailableOnWebsite")); }
        }
        private bool mbol_ListIsAvailableOnWebsite = false;

        //IsAffinity
        [WC_DataStructure(true)]
        public bool IsAffinity
        {
            get { return this.mbol_IsAffinity; }
            // IsAffinity and IsEntity are separate flags with no rule between them here, so both,
            // either or neither may be true.
            set { this.mbol_IsAffinity = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsAffinity")); }
        }
        private bool mbol_IsAffinity = false;

        //IsEntity
        [WC_DataStructure(true)]
        public bool IsEntity
        {
            get { return this.mbol_IsEntity; }
            set { this.mbol_IsEntity = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("IsEntity")); }
        }
        private bool mbol_IsEntity = false;


    }
}
