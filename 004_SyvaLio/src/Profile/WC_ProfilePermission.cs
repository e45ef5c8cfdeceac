/*
 * Enums for the kinds of profile permission and how each was granted.
 */
namespace SyvaLio.Profile
{
    public enum ProfilePermissionTypeEnum
    {
        Edit = 1,
        Proxy = 2
    }

    public enum PermissionGrantMethodEnum
    {
        None = 0,
        Relationship = 1,
        Manual = 2
    }
}
