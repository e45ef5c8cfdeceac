/*
 * Describes an application user with login name, role, department, rate and activity dates, and
 * links to a profile, department, sub-department, user role, tasks, task time entries and event
 * sign-up notifications. The role is kept both as a string and as UserRoleID with its UserRole
 * navigation.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class User : EntityBase
    {
        /// <summary>
        /// All three collections start as empty sets, so a new user can take tasks and time entries
        /// right away.
        /// </summary>
        public User()
        {
            this.EventSignUpNotifications = new HashSet<EventSignUpNotification>();
            this.Tasks = new HashSet<Task>();
            this.TasksUserTimes = new HashSet<TasksUserTime>();
        }
    
        public int UserNum { get; set; }
        public Nullable<int> ProfileId { get; set; }
        public string UserName { get; set; }
        public string FullName { get; set; }
        public string Pass { get; set; }
        public string LevelCode { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string Email { get; set; }
        public string Role { get; set; }
        public Nullable<int> UserRoleID { get; set; }
        /// <summary>
        /// Inactive and DateInactive are set separately, and a null Inactive counts as false only
        /// when the reader tests == true.
        /// </summary>
        public Nullable<bool> Inactive { get; set; }
        /// <summary>
        /// Rate is a nullable double, and null means no rate is stored.
        /// </summary>
        public Nullable<double> Rate { get; set; }
        public Nullable<bool> PELNOVELContact { get; set; }
        public Nullable<System.DateTime> DateStarted { get; set; }
        public Nullable<System.DateTime> DateInactive { get; set; }
        public string ContactType { get; set; }
        public Nullable<int> DepartmentID { get; set; }
        public Nullable<int> SubDepartmentID { get; set; }
        public Nullable<bool> iPadUser { get; set; }
        public Nullable<bool> ShowPasswords { get; set; }
    
        public virtual Department Department { get; set; }
        public virtual ICollection<EventSignUpNotification> EventSignUpNotifications { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual SubDepartment SubDepartment { get; set; }
        public virtual ICollection<Task> Tasks { get; set; }
        public virtual ICollection<TasksUserTime> TasksUserTimes { get; set; }
        public virtual UserRole UserRole { get; set; }
    }
}
