/*
 * Defines a URL type with a DefaultLogoType flag and audit fields, and lists the ProfileURL rows
 * that use it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class URLType : EntityBase
    {
        /// <summary>
        /// ProfileURLs starts as an empty HashSet, so callers can add to it right away.
        /// </summary>
        public URLType()
        {
            this.ProfileURLs = new HashSet<ProfileURL>();
        }
    
        public int URLTypeID { get; set; }
        public string URLType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<bool> DefaultLogoType { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual ICollection<ProfileURL> ProfileURLs { get; set; }
    }
}
