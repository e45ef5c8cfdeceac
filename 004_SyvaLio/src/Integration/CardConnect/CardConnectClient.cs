/*
 * Posts a CardConnect refund request to the service and returns the typed refund response; the
 * aliases shorten both type names.
 */
using WC_RefundRequest = WelviNo.WC_CardConnectRefundRequest;
using WC_RefundResponse = WelviNo.WC_CardConnectRefundResponse;

namespace SyvaLio.Integration.CardConnect
{
    public class CardConnectClient : WC_WebServiceClient
    {
        public WC_RefundResponse RefundTransaction(WC_RefundRequest request)
        {
            return Post<WC_RefundRequest, WC_RefundResponse>("CardConnect/Refund", request);
        }
    }
}
