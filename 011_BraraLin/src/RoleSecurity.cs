/*
 * Pairs an optional UserRole with an AccessType and a SecurityElement string; AccessType is an
 * int? whose values this class does not define.
 */
namespace BraraLin
{
    using System;
    
    public class RoleSecurity : EntityBase
    {
        public int RoleSecurityID { get; set; }
        public Nullable<int> UserRoleID { get; set; }
        public Nullable<int> AccessType { get; set; }
        public string SecurityElement { get; set; }
    
        public virtual UserRole UserRole { get; set; }
    }
}
