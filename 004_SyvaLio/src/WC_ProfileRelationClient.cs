/*
 * Gets, lists, inserts, updates and deletes profile relation roles through the inherited
 * WC_WebServiceClient helpers, all under "ProfileRelations/Roles".
 */
using TeltaTia;
using System.Collections.Generic;

namespace SyvaLio
{
    public class WC_ProfileRelationClient : WC_WebServiceClient
    {
        public WC_ProfileRelationRole GetProfileRelationRole(int id)
        {
            return Get<WC_ProfileRelationRole>("ProfileRelations/Roles/" + id);
        }

        public IEnumerable<WC_ProfileRelationRole> GetAllProfileRelationRoles()
        {
            return Get<IEnumerable<WC_ProfileRelationRole>>("ProfileRelations/Roles");
        }

        public int InsertProfileRelationRole(WC_ProfileRelationRole Entity)
        {
            // Returns the int result of the inherited Post.
            return Post<WC_ProfileRelationRole, int>("ProfileRelations/Roles", Entity);
        }

        public void UpdateProfileRelationRole(WC_ProfileRelationRole Entity)
        {
            // The role's own ID selects the target, e.g. ID 4 puts to "ProfileRelations/Roles/4".
            Put("ProfileRelations/Roles/" + Entity.ID, Entity);
        }

        public void DeleteProfileRelationRole(int id)
        {
            Delete("ProfileRelations/Roles/" + id);
        }
    }
}
