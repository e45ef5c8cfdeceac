/*
 * Holds a title code and description with nullable created and changed dates.
 */
namespace BraraLin
{
    using System;
    
    public class Title : EntityBase
    {
        public int TitleID { get; set; }
        public string TitleCode { get; set; }
        public string TitleDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    }
}
