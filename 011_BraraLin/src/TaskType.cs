/*
 * Defines a task type with colors, an optional cost center and an inactive flag, and lists the
 * tasks of that type.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class TaskType : EntityBase
    {
        public TaskType()
        {
            this.Tasks = new HashSet<Task>();
        }
    
        /// <summary>
        /// The type value is the string TaskType1; this class has no numeric id property.
        /// </summary>
        public string TaskType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string FontColor { get; set; }
        public string BackColor { get; set; }
        public Nullable<int> CostCenterID { get; set; }
        public Nullable<bool> Inactive { get; set; }
    
        public virtual ICollection<Task> Tasks { get; set; }
    }
}
