/*
 * Links a profile to an affiliation, carrying an AffCode string and a nullable ProfileID beside
 * references to both.
 */
using System;

namespace BraraLin
{
    public class AffPro:EntityBase
    {
        public int AffProID { get; set; }
        public string AffCode { get; set; }
        public Nullable<int> ProfileID { get; set; }
    
        public virtual Affiliation Affiliation { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
