namespace TeltaTia
{
    /// <summary>
    /// A benefit that a profile holds.
    /// </summary>
    public class WC_ProfileBenefit
    {
    }
}
