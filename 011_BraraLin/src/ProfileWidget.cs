/*
 * Stores a named block of HTML for an optional profile and an optional WidgetType, with change
 * dates and a ChangedBy string.
 */
namespace BraraLin
{
    using System;
    
    public class ProfileWidget : EntityBase
    {
        public int WidgetID { get; set; }
        public Nullable<int> WidgetTypeID { get; set; }
        /// <summary>
        /// WidgetTypeID and ProfileID are nullable, so a widget can exist with no type or profile.
        /// </summary>
        public Nullable<int> ProfileID { get; set; }
        public string Name { get; set; }
        public string HTML { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual Profile Profile { get; set; }
        public virtual WidgetType WidgetType { get; set; }
    }
}
