namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class PhoneType : EntityBase
    {
        /// <summary>
        /// Starts empty so phones can be attached to a new type.
        /// </summary>
        public PhoneType()
        {
            this.ProfilePhones = new HashSet<ProfilePhone>();
        }
    
        public int PhoneTypeID { get; set; }
        /// <summary>
        /// Code text for the type, held beside the numeric PhoneTypeID key.
        /// </summary>
        public string PhoneType1 { get; set; }
        public string PhoneTypeDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<ProfilePhone> ProfilePhones { get; set; }
    }
}
