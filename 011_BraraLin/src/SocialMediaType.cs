/*
 * Describes a kind of social media account, optionally tied to an Entity, and lists the
 * SocialMedia rows of that kind.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class SocialMediaType : EntityBase
    {
        /// <summary>
        /// Starts SocialMedias as an empty HashSet, so new instances can add accounts without a
        /// null check.
        /// </summary>
        public SocialMediaType()
        {
            this.SocialMedias = new HashSet<SocialMedia>();
        }
    
        public int SocialMediaTypeID { get; set; }
        public string Name { get; set; }
        public string Descr { get; set; }
        public string Image1 { get; set; }
        public string Image2 { get; set; }
        public Nullable<int> EntityID { get; set; }
        public Nullable<bool> Active { get; set; }
        public string Example { get; set; }
    
        public virtual Entity Entity { get; set; }
        public virtual ICollection<SocialMedia> SocialMedias { get; set; }
    }
}
