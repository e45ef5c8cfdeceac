/*
 * Lists, inserts, updates and deletes profile designation records through the inherited
 * WC_WebServiceClient helpers, all under "ProfileTypes/VertAptAssoc_ProfileDesignations".
 */
using TeltaTia;
using System.Collections.Generic;

namespace SyvaLio
{
    public class VertAptAssoc_ProfileDesignationClient : WC_WebServiceClient
    {
        public IEnumerable<WC_VertAptAssoc_ProfileDesignation> GetAll()
        {
            return Get<IEnumerable<WC_VertAptAssoc_ProfileDesignation>>("ProfileTypes/VertAptAssoc_ProfileDesignations");
        }

        public int Insert(WC_VertAptAssoc_ProfileDesignation Entity)
        {
            // Returns the int result of the inherited Post.
            return Post<WC_VertAptAssoc_ProfileDesignation, int>("ProfileTypes/VertAptAssoc_ProfileDesignations", Entity);
        }

        public void Update(WC_VertAptAssoc_ProfileDesignation Entity)
        {
            // Entity.ID selects the target, e.g. ID 9 puts to
            // ".../VertAptAssoc_ProfileDesignations/9".
            Put("ProfileTypes/VertAptAssoc_ProfileDesignations/" + Entity.ID, Entity);
        }

        public void Delete(int id)
        {
            Delete("ProfileTypes/VertAptAssoc_ProfileDesignations/" + id);
        }
    }
}
