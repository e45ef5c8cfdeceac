/*
 * Names a sub-department, optionally under a Department through the nullable DepartmentID, and
 * lists the users assigned to it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class SubDepartment : EntityBase
    {
        /// <summary>
        /// Users starts as an empty set rather than null.
        /// </summary>
        public SubDepartment()
        {
            this.Users = new HashSet<User>();
        }
    
        public int SubDepartmentID { get; set; }
        public Nullable<int> DepartmentID { get; set; }
        public string SubDepartment1 { get; set; }
        public string Descr { get; set; }
    
        public virtual Department Department { get; set; }
        public virtual ICollection<User> Users { get; set; }
    }
}
