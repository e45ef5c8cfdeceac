/*
 * Department row with a code, a description and two nullable timestamps, plus SubDepartments and
 * Users collections that the constructor creates empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;

    public partial class Department : EntityBase
    {
        /// <summary>
        /// Both collections start empty rather than null, so sub-departments and users can be added
        /// before saving.
        /// </summary>
        public Department()
        {
            this.SubDepartments = new HashSet<SubDepartment>();
            this.Users = new HashSet<User>();
        }

        public int DepartmentID { get; set; }
        public string DepartmentCode { get; set; }
        public string DepartmentDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }

        public virtual ICollection<SubDepartment> SubDepartments { get; set; }
        public virtual ICollection<User> Users { get; set; }
    }
}
