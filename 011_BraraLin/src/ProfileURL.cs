/*
 * Stores one URL string for an optional profile, typed by an optional URLType, with created and
 * changed dates and a ChangedBy string.
 */
namespace BraraLin
{
    using System;
    
    public class ProfileURL : EntityBase
    {
        public int ProfileURLID { get; set; }
        public Nullable<int> URLTypeID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string URL { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        /// <summary>
        /// ChangedBy is free text; nothing in this class sets it or the dates.
        /// </summary>
        public string ChangedBy { get; set; }
    
        public virtual Profile Profile { get; set; }
        public virtual URLType URLType { get; set; }
    }
}
