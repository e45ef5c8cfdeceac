/*
 * Lists, inserts, updates and deletes other-association records through the inherited
 * WC_WebServiceClient helpers, all under "ProfileTypes/VertAptAssoc_OtherAssociations".
 */
using TeltaTia;
using System.Collections.Generic;

namespace SyvaLio
{
    public class VertAptAssoc_OtherAssociationsClient : WC_WebServiceClient
    {
        public IEnumerable<WC_VertAptAssoc_OtherAssociation> GetAll()
        {
            return Get<IEnumerable<WC_VertAptAssoc_OtherAssociation>>("ProfileTypes/VertAptAssoc_OtherAssociations");
        }

        public int Insert(WC_VertAptAssoc_OtherAssociation Entity)
        {
            return Post<WC_VertAptAssoc_OtherAssociation, int>("ProfileTypes/VertAptAssoc_OtherAssociations", Entity);
        }

        public void Update(WC_VertAptAssoc_OtherAssociation Entity)
        {
            // Entity.ID selects the target, so the entity must carry the id of the record to
            // change. For example, ID 9 puts to ".../VertAptAssoc_OtherAssociations/9".
            Put("ProfileTypes/VertAptAssoc_OtherAssociations/" + Entity.ID, Entity);
        }

        public void Delete(int id)
        {
            Delete("ProfileTypes/VertAptAssoc_OtherAssociations/" + id);
        }
    }
}
