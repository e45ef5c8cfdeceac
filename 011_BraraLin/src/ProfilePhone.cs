/*
 * Stores one phone number for an optional profile, with a free-text description and optional
 * created and changed dates.
 */
namespace BraraLin
{
    using System;
    
    public class ProfilePhone : EntityBase
    {
        public int ProfilePhoneID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string Phone { get; set; }
        /// <summary>
        /// PhoneType is a string, while PhoneType1 is the PhoneType object; nothing in this class
        /// keeps the two in step.
        /// </summary>
        public string PhoneType { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual PhoneType PhoneType1 { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
