/*
 * Stores one image for an optional Profile as two strings, a relative URL and a full URL.
 */
namespace BraraLin
{
    using System;
    
    public class ProfileImage : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string RelURL { get; set; }
        public string FullURL { get; set; }
    
        public virtual Profile Profile { get; set; }
    }
}
