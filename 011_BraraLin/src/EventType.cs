namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    /// <summary>
    /// Names a kind of event by the EventType1 string and collects the EventList records of that
    /// kind.
    /// </summary>
    public class EventType : EntityBase
    {
        /// <summary>
        /// The EventLists set starts empty so that events can be added at once.
        /// </summary>
        public EventType()
        {
            this.EventLists = new HashSet<EventList>();
        }
    
        public string EventType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<bool> IsPublic { get; set; }
    
        public virtual ICollection<EventList> EventLists { get; set; }
    }
}
