/*
 * Defines one kind of address, with flags for whether it is the billing or mailing default, and
 * lists the profile addresses of that kind; the list starts empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class AddressType:EntityBase
    {
        public AddressType()
        {
            this.ProfileAddresses = new HashSet<ProfileAddress>();

        }

        public int AddressTypeID { get; set; }
        public string AddressType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        /// <summary>
        /// Both default flags are nullable bools, so readers must treat null apart from false.
        /// </summary>
        public Nullable<bool> BillingDefault { get; set; }
        public Nullable<bool> MailingDefault { get; set; }
    
        public virtual ICollection<ProfileAddress> ProfileAddresses { get; set; }
    }
}
