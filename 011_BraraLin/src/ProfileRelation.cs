/*
 * Describes a link from one profile to a related profile. The relation type and its inverse are
 * each held both as a nullable id and as a string. It also carries contact flags, a title and an
 * optional role.
 */
namespace BraraLin
{
    using System;
    
    public class ProfileRelation : EntityBase
    {
        public int RelationID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<int> RelProfileID { get; set; }
        public Nullable<int> RelationTypeID { get; set; }
        public Nullable<int> InvRelationTypeID { get; set; }
        /// <summary>
        /// RelationType and InvRelationType are text beside RelationTypeID and InvRelationTypeID;
        /// setting one here does not change the other.
        /// </summary>
        public string RelationType { get; set; }
        public string InvRelationType { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<bool> MainContact { get; set; }
        public Nullable<bool> ReceivesCommunication { get; set; }
        public string Title { get; set; }
        public Nullable<int> RoleID { get; set; }
    
        public virtual Profile Profile { get; set; }
        /// <summary>
        /// Profile1 is a second Profile reference beside RelProfileID; its name alone doesn't say
        /// which id it follows.
        /// </summary>
        public virtual Profile Profile1 { get; set; }
        public virtual ProfileRelationRole ProfileRelationRole { get; set; }
        public virtual RelationType RelationType1 { get; set; }
        /// <summary>
        /// These four properties reference ProfileRelation itself; their names don't show which
        /// relation each points to, so confirm the mapping before using one.
        /// </summary>
        public virtual ProfileRelation ProfileRelations1 { get; set; }
        public virtual ProfileRelation ProfileRelation1 { get; set; }
        public virtual ProfileRelation ProfileRelations11 { get; set; }
        public virtual ProfileRelation ProfileRelation2 { get; set; }
        public virtual RelationType RelationType2 { get; set; }
    }
}
