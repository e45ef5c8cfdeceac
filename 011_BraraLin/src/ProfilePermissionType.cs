/*
 * Names a kind of permission by its Type string and keeps the ProfilePermission rows that use it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class ProfilePermissionType : EntityBase
    {
        public ProfilePermissionType()
        {
            // Starting with an empty set lets a new instance be added to without a null check.
            this.ProfilePermissions = new HashSet<ProfilePermission>();
        }
    
        public int Id { get; set; }
        public string Type { get; set; }
    
        public virtual ICollection<ProfilePermission> ProfilePermissions { get; set; }
    }
}
