/*
 * Defines a user role and lists its security entries, quick tasks and users, with each collection
 * starting empty from the constructor.
 */
namespace BraraLin
{
    using System.Collections.Generic;
    
    public class UserRole : EntityBase
    {
        public UserRole()
        {
            this.RoleSecurities = new HashSet<RoleSecurity>();
            this.UserRoleQuickTasks = new HashSet<UserRoleQuickTask>();
            this.Users = new HashSet<User>();
        }
    
        /// <summary>
        /// The key is RoleID, while User and UserRoleQuickTask carry nullable UserRoleID ints next
        /// to their UserRole navigations.
        /// </summary>
        public int RoleID { get; set; }
        public string Role { get; set; }
        public string Descr { get; set; }
    
        public virtual ICollection<RoleSecurity> RoleSecurities { get; set; }
        public virtual ICollection<UserRoleQuickTask> UserRoleQuickTasks { get; set; }
        public virtual ICollection<User> Users { get; set; }
    }
}
