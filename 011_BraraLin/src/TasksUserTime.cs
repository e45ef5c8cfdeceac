/*
 * Records the hours one user spent on one task on a given date, with audit fields, and links to
 * both Task and User.
 */
namespace BraraLin
{
    using System;
    
    public class TasksUserTime : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> TaskID { get; set; }
        public Nullable<int> Usernum { get; set; }
        public Nullable<System.DateTime> Date { get; set; }
        /// <summary>
        /// Hours is a nullable double, so null means no hours were entered, which is not the same
        /// as zero.
        /// </summary>
        public Nullable<double> Hours { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual Task Task { get; set; }
        public virtual User User { get; set; }
    }
}
