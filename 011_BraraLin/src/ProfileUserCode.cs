/*
 * Describes a user code by its Format, UIType and FieldName strings, with optional dates. It has
 * no link to any other entity.
 */
namespace BraraLin
{
    using System;
    
    public class ProfileUserCode : EntityBase
    {
        public int CodeID { get; set; }
        public string UserCode { get; set; }
        public string Format { get; set; }
        public string UIType { get; set; }
        public string FieldName { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    }
}
