using TeltaTia.Vertical.Usccfp;

namespace SyvaLio.Vertical.Usccfp
{
    /// <summary>
    /// The partner record of a customer and its member formula, on the "Vertical/Usccfp" routes.
    /// </summary>
    public class UsccfpClient : WC_WebServiceClient
    {
        public WC_PelnovelPartnerDto GetPartner(int customerId)
        {
            return Get<WC_PelnovelPartnerDto>("Vertical/Usccfp/Partners/" + customerId);
        }

        public void UpsertPartner(WC_PelnovelPartnerSyncUpsertDto partner)
        {
            Put("Vertical/Usccfp/Partners", partner);
        }

        public WC_PelnovelMemberFormulaResultDto ValidateMemberFormula(WC_PelnovelMemberFormulatDto memberFormula)
        {
            return Post<WC_PelnovelMemberFormulatDto, WC_PelnovelMemberFormulaResultDto>("Vertical/Usccfp/MemberFormula/Validate", memberFormula);
        }
    }
}
