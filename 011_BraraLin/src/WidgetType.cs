/*
 * Holds one widget type row, with its text, description and audit fields, plus the ProfileWidget
 * rows that reference it.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class WidgetType : EntityBase
    {
        public WidgetType()
        {
            // Starting with an empty set lets callers add widgets without a null check; duplicates
            // are judged by ProfileWidget's equality.
            this.ProfileWidgets = new HashSet<ProfileWidget>();
        }
    
        public int WidgetTypeID { get; set; }
        public string WidgetType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual ICollection<ProfileWidget> ProfileWidgets { get; set; }
    }
}
