using TeltaTia.Revenue;

namespace SyvaLio.Arb
{
    /// <summary>
    /// Creates and cancels recurring billing schedules.
    /// </summary>
    public class WC_ArbClient : WC_WebServiceClient
    {
        /// <summary>
        /// Creates a new ARB Schedule with the specified details
        /// </summary>
        public WC_ArbCreateResult CreateArb(WC_ArbCreate arb)
        {
            var result = Post<WC_ArbCreate, WC_ArbCreateResult>("/Arbs", arb);

            return result;
        }

        /// <summary>
        /// Cancels an ARB Schedule
        /// </summary>
        public WC_ArbCancelResult CancelArb(int billingId)
        {
            // Cancelling is a DELETE on the billing id, and the service's result is returned as it
            // is.
            var result = Delete<WC_ArbCancelResult>("/Arb/" + billingId);

            return result;
        }
    }
}
