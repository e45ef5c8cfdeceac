/*
 * Records one change to a profile relation: the relation ID, the collection state taken as the
 * action, the previous relation type ID and both profile IDs.
 */
namespace TeltaTia
{
    public class ProfileRelationTypeChangeDto
    {
        public int RelationID { get; set; }
        public WC_DataStructureBase.WC_ObjectCollectionState ActionTaken { get; set; }
        public int OldRelationTypeID { get; set; }
        public int ProfileID { get; set; }
        public int RelProfileID { get; set; }
    }
}
