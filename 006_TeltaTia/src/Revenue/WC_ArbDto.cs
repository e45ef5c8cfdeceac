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
    /// What the web API returns when a billing's ARB subscription is cancelled.
    /// </summary>
    public class WC_ArbCancelResult
    {
    }
}
