/*
 * Stores one profile's value for one custom field as a string, linked to both the CustomField and
 * the Profile.
 */
namespace BraraLin
{
    using System;
    
    public partial class ProfileCustomField : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> CustomFieldID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public string FieldValue { get; set; }
    
        public virtual CustomField CustomField { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
