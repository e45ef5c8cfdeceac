/*
 * Reads and writes individual links of profile types through the inherited WC_WebServiceClient
 * helpers, under "ProfileTypes/VertAptAssoc_ProfileType_Individuals", with a second lookup by
 * profile id.
 */
using TeltaTia;

namespace SyvaLio
{
    public class VertAptAssoc_ProfileType_IndividualClient : WC_WebServiceClient
    {
        public WC_VertAptAssoc_ProfileType_Individual Get(int id)
        {
            return Get<WC_VertAptAssoc_ProfileType_Individual>("ProfileTypes/VertAptAssoc_ProfileType_Individuals/" + id);
        }

        public WC_VertAptAssoc_ProfileType_Individual GetByProfileID(int id)
        {
            // Looks up by profile id, not by record id. Id 12 gives ".../GetByProfileId/12", while
            // Get(12) goes to ".../VertAptAssoc_ProfileType_Individuals/12".
            return Get<WC_VertAptAssoc_ProfileType_Individual>("ProfileTypes/VertAptAssoc_ProfileType_Individuals/GetByProfileId/" + id);
        }

        public int Insert(WC_VertAptAssoc_ProfileType_Individual Entity)
        {
            return Post<WC_VertAptAssoc_ProfileType_Individual, int>("ProfileTypes/VertAptAssoc_ProfileType_Individuals", Entity);
        }

        public void Update(WC_VertAptAssoc_ProfileType_Individual Entity)
        {
            // Entity.ID selects the record to update.
            Put("ProfileTypes/VertAptAssoc_ProfileType_Individuals/" + Entity.ID, Entity);
        }

        public void Delete(int id)
        {
            Delete("ProfileTypes/VertAptAssoc_ProfileType_Individuals/" + id);
        }
    }
}
