/*
 * Records one profile's setting for one RevenueItemsOptional, through nullable ids and matching
 * references.
 */
namespace BraraLin
{
    using System;
    
    public class RevenueItemsOptionalProfileSetting : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<int> RevenueItemsOptionalID { get; set; }
        /// <summary>
        /// OptedIn and OptedOut are separate bool? flags, so both, neither or either may be set.
        /// </summary>
        public Nullable<bool> OptedIn { get; set; }
        public Nullable<bool> OptedOut { get; set; }
    
        public virtual Profile Profile { get; set; }
        public virtual RevenueItemsOptional RevenueItemsOptional { get; set; }
    }
}
