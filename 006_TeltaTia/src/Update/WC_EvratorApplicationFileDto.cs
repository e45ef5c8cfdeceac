namespace TeltaTia.Update
{
    /// <summary>
    /// A program file of a release (release, beta or alpha channel) that the updater fetches.
    /// </summary>
    public class WC_EvratorApplicationFileDto
    {
    }
}
