/*
 * Holds one address row for a profile, with its type, a date range and a default flag.
 */
namespace BraraLin
{
    using System;
    
    public partial class ProfileAddress : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string City { get; set; }
        public string State { get; set; }
        public string Zip { get; set; }
        public string ZipExt { get; set; }
        public string County { get; set; }
        public string Country { get; set; }
        /// <summary>
        /// An id and an AddressType string are both stored next to the AddressType1 reference,
        /// whose name carries the suffix because AddressType is taken; nothing here keeps the three
        /// in agreement.
        /// </summary>
        public Nullable<int> AddressTypeID { get; set; }
        public string AddressType { get; set; }
        /// <summary>
        /// Nothing in this class stops several addresses of one profile from all being marked
        /// default.
        /// </summary>
        public Nullable<bool> ProfileDefault { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual AddressType AddressType1 { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
