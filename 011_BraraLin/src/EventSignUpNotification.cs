/*
 * Stores a name and email to notify about an event, optionally tied to a User through the nullable
 * UserNum. EventID is a non-nullable int, so it reads 0 until set.
 */
namespace BraraLin
{
    using System;
    
    public class EventSignUpNotification : EntityBase
    {
        public int EventSignUpNotificationID { get; set; }
        public Nullable<int> UserNum { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string Email { get; set; }
        public int EventID { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual EventList EventList { get; set; }
        public virtual User User { get; set; }
    }
}
