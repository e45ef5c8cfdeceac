namespace TeltaTia.Revenue
{
    /// <summary>
    /// Request to set up automatic recurring billing (ARB) through the web API.
    /// </summary>
    public class WC_ArbCreate
    {
    }

    /// <summary>
    /// What the web API returns for a new ARB subscription.
    /// </summary>
    public class WC_ArbCreateResult
    {
    }

    /// <summary>
    /// What the web API returns when a billing's ARB subscription is cancelled: the same result
    /// (Success, Message, SubscriptionKey, GatewayTypeId) as WelviNo.WC_ArbCommandResult, which the
    /// gateway managers return for the other gateways.
    /// </summary>
    public class WC_ArbCancelResult : WelviNo.WC_ArbCommandResult
    {
    }
}
