/*
 * Assigns a quick-task name to a role, which is stored both as a Role string and as a nullable
 * UserRoleID.
 */
namespace BraraLin
{
    using System;
    
    public class UserRoleQuickTask : EntityBase
    {
        public int RoleTaskID { get; set; }
        public string Role { get; set; }
        public Nullable<int> UserRoleID { get; set; }
        public string QuickTask { get; set; }
    
        public virtual UserRole UserRole { get; set; }
    }
}
