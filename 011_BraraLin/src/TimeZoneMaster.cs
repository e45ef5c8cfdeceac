/*
 * Lists a time zone with its code, title and a Time string, plus created and modified dates and a
 * nullable IsStatus flag.
 */
namespace BraraLin
{
    using System;
    
    public class TimeZoneMaster : EntityBase
    {
        public int TimeZoneID { get; set; }
        public string TimeZoneCode { get; set; }
        public string Time { get; set; }
        public string Title { get; set; }
        public Nullable<System.DateTime> CreatedDate { get; set; }
        public Nullable<System.DateTime> ModifiedDate { get; set; }
        public Nullable<bool> IsStatus { get; set; }
    }
}
