/*
 * Links a profile and a target profile under a ProfilePermissionType, each through a nullable int
 * id and a navigation property.
 */
namespace BraraLin
{
    using System;
    
    public class ProfilePermission : EntityBase
    {
        public int Id { get; set; }
        public Nullable<int> ProfileId { get; set; }
        public Nullable<int> TargetProfileId { get; set; }
        public Nullable<int> ProfilePermissionTypeId { get; set; }
    
        public virtual Profile Profile { get; set; }
        /// <summary>
        /// This is a second Profile reference; its name alone doesn't tie it to ProfileId or
        /// TargetProfileId.
        /// </summary>
        public virtual Profile Profile1 { get; set; }
        public virtual ProfilePermissionType ProfilePermissionType { get; set; }
    }
}
