/*
 * Records one computer's name and user, with current and new version strings and flags for the
 * chosen update timing and the notice received.
 */
namespace BraraLin
{
    using System;
    
    public class UserData : EntityBase
    {
        public int UserDataID { get; set; }
        public string ComputerName { get; set; }
        public string ComputerUsername { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public string WCVersionCurrent { get; set; }
        public string WCVersionNew { get; set; }
        /// <summary>
        /// A nullable int that nothing here keeps from going below zero.
        /// </summary>
        public Nullable<int> DaysUntilAbsoluteUpdate { get; set; }
        public Nullable<bool> SelectedUpdateNow { get; set; }
        public Nullable<bool> SelectedUpdateLater { get; set; }
        public Nullable<bool> ReceivedMustUpdateNotice { get; set; }
    }
}
