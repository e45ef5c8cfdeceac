/*
 * Links a profile to a target profile with a permission type ID; these four auto-properties raise
 * no change notification when set.
 */
using Newtonsoft.Json;

namespace TeltaTia
{
    public class WC_ProfilePermission : WC_DataStructureBase
    {
        [WC_DataStructure(true)]
        public int Id { get; set; }
        [WC_DataStructure(true)]
        public int ProfileId { get; set; }
        [WC_DataStructure(true)]
        public int TargetProfileId { get; set; }
        [WC_DataStructure(true)]
        public int ProfilePermissionTypeId { get; set; }
    }
}
