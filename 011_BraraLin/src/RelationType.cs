/*
 * Defines a relation type and its inverse, each with a name and description, plus flags and dates.
 * It keeps the ProfileRelation and WebInput rows that use it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class RelationType : EntityBase
    {
        public RelationType()
        {
            this.ProfileRelations = new HashSet<ProfileRelation>();
            // There are two separate ProfileRelation sets, matching the two RelationType
            // references (RelationType1 and RelationType2) on ProfileRelation. All three sets
            // start empty.
            this.ProfileRelations1 = new HashSet<ProfileRelation>();
            this.WebInputs = new HashSet<WebInput>();
        }
    
        public int RelationTypeId { get; set; }
        /// <summary>
        /// C# does not allow a member to share its class's name, so the type's text is held in
        /// RelationType1.
        /// </summary>
        public string RelationType1 { get; set; }
        public string RelationDescr { get; set; }
        public Nullable<int> InvRelationTypeId { get; set; }
        public string InvRelationType { get; set; }
        public string InvRelationDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<bool> PrimaryRelation { get; set; }
        public Nullable<bool> ViewMembersOnly { get; set; }
    
        public virtual ICollection<ProfileRelation> ProfileRelations { get; set; }
        public virtual ICollection<ProfileRelation> ProfileRelations1 { get; set; }
        public virtual ICollection<WebInput> WebInputs { get; set; }
    }
}
