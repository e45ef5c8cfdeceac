/*
 * Row with nullable ProfileID and EntityTypeID, several text fields and single Affiliation,
 * EntityType and Profile references. It also has eight navigation collections that the constructor
 * creates empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class Entity : EntityBase
    {
        /// <summary>
        /// With proxy creation off in DataContext, these HashSets are filled only with related rows
        /// the context has loaded; merely reading the properties loads nothing.
        /// </summary>
        public Entity()
        {
            this.AccountingPackages = new HashSet<AccountingPackage>();
            this.EntityDomains = new HashSet<EntityDomain>();
            this.EntityRelations = new HashSet<EntityRelation>();
            this.EventLists = new HashSet<EventList>();
            this.Listings = new HashSet<Listing>();
            this.MemberActivities = new HashSet<MemberActivity>();
            this.SocialMediaTypes = new HashSet<SocialMediaType>();
            this.VirtualURLs = new HashSet<VirtualURL>();
        }
    
        public int EntityID { get; set; }
        /// <summary>
        /// If EntityKeyHelper reports either of these nullable ints as a foreign key, DataContext's
        /// Insert and Update change a 0 here to null, so 0 does not reach the database through
        /// those paths.
        /// </summary>
        public Nullable<int> ProfileID { get; set; }
        public Nullable<int> EntityTypeID { get; set; }
        public string AffCode { get; set; }
        public string NationalID { get; set; }
        public string LogoURL { get; set; }
        public string Descr { get; set; }
    
        public virtual ICollection<AccountingPackage> AccountingPackages { get; set; }
        public virtual Affiliation Affiliation { get; set; }
        public virtual EntityType EntityType { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual ICollection<EntityDomain> EntityDomains { get; set; }
        public virtual ICollection<EntityRelation> EntityRelations { get; set; }
        public virtual ICollection<EventList> EventLists { get; set; }
        public virtual ICollection<Listing> Listings { get; set; }
        public virtual ICollection<MemberActivity> MemberActivities { get; set; }
        public virtual ICollection<SocialMediaType> SocialMediaTypes { get; set; }
        public virtual ICollection<VirtualURL> VirtualURLs { get; set; }
    }
}
