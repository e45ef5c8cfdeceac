/*
 * Holds a user: name parts, an honorific id and a nested honorific object, an external id, email
 * address, count and id, district information, and lists of phones, addresses, emails, officials
 * and subscriptions. Most setters store the value and then call OnPropertyChanged with the
 * property's name. The lists are handed out by reference, so adding items through a getter changes
 * the user without that call. The phones and addresses lists are created on first read, while the
 * other lists and nested objects are created with the instance.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_CapWiz_JSONUser : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private string mstr_firstName = "";
        private string mstr_middleName = "";
        private string mstr_lastName = "";
        private int mint_honorificId = 0;
        /// <summary>
        /// Left null here; the phones and addresses getters fill these in with an empty list on
        /// first read.
        /// </summary>
        private List<WC_CapWiz_JSONPhone> mobj_phones;
        private List<WC_CapWiz_JSONAddress> mobj_addresses;
        private WC_CapWiz_JSONHonorific mobj_honorific = new WC_CapWiz_JSONHonorific();
        private WC_CapWiz_JSONDistrictInfo mobj_districtInfo = new WC_CapWiz_JSONDistrictInfo();
        private List<WC_CapWiz_JSONEmail> mobj_emails = new List<WC_CapWiz_JSONEmail>();
        private List<WC_CapWiz_JSONOfficial> mobj_officials = new List<WC_CapWiz_JSONOfficial>();
        private List<WC_CapWiz_JSONSubscription> mobj_subscriptions = new List<WC_CapWiz_JSONSubscription>();

        private string mstr_externalId = "";
        private string mstr_emailAddress = "";
        /// <summary>
        /// count and id start at -1, while honorificId starts at 0.
        /// </summary>
        private int mint_count = -1;
        private int mint_id = -1;
        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONUser() 
        {   
        
        }
        #endregion
        #region Public Properties =================================================
        public string firstName { get { return mstr_firstName; } set { mstr_firstName = value; OnPropertyChanged("firstName"); } }
        public string middleName { get { return mstr_middleName; } set { mstr_middleName = value; OnPropertyChanged("middleName"); } }
        public string lastName { get { return mstr_lastName; } set { mstr_lastName = value; OnPropertyChanged("lastName"); } }
        public int honorificId { get { return mint_honorificId; } set { mint_honorificId = value; OnPropertyChanged("honorificId"); } }
        public string externalId { get { return mstr_externalId; } set { mstr_externalId = value; OnPropertyChanged("externalId"); } }
        public string emailAddress { get { return mstr_emailAddress; } set { mstr_emailAddress = value; OnPropertyChanged("emailAddress"); } }
        /// <summary>
        /// This is the only setter in these classes that does not call OnPropertyChanged; assigning
        /// count just stores the value.
        /// </summary>
        public int count { get { return mint_count; } set { mint_count = value; } }
        public int id { get { return mint_id; } set { mint_id = value; OnPropertyChanged("id"); } }
        /// <summary>
        /// If the field is null, including after null was assigned through the setter, the getter
        /// creates and stores a new empty list, so reads never return null. Creating that list does
        /// not call OnPropertyChanged.
        /// </summary>
        public List<WC_CapWiz_JSONPhone> phones { get { if (mobj_phones == null) { mobj_phones = new List<WC_CapWiz_JSONPhone>(); } return mobj_phones; } set { mobj_phones = value; OnPropertyChanged("phones"); } }
        public List<WC_CapWiz_JSONAddress> addresses { get { if (mobj_addresses == null) { mobj_addresses = new List<WC_CapWiz_JSONAddress>(); } return mobj_addresses; } set { mobj_addresses = value; OnPropertyChanged("addresses"); } }
        public WC_CapWiz_JSONHonorific honorific { get { return mobj_honorific; } set { mobj_honorific = value; OnPropertyChanged("honorific"); } }
        /// <summary>
        /// Unlike phones and addresses, emails, officials and subscriptions have no null check, so
        /// after null is assigned their getters return null.
        /// </summary>
        public List<WC_CapWiz_JSONEmail> emails { get { return mobj_emails; } set { mobj_emails = value; OnPropertyChanged("emails"); } }
        public List<WC_CapWiz_JSONOfficial> officials { get { return mobj_officials; } set { mobj_officials = value; OnPropertyChanged("officials"); } }
        public WC_CapWiz_JSONDistrictInfo districtInfo { get { return mobj_districtInfo; } set { mobj_districtInfo = value; OnPropertyChanged("districtInfo"); } }
        public List<WC_CapWiz_JSONSubscription> subscriptions { get { return mobj_subscriptions; } set { mobj_subscriptions = value; OnPropertyChanged("subscriptions"); } }
        #endregion
    }
}
