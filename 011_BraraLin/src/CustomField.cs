/*
 * Defines a custom field with display-type and data-type strings. It keeps its CustomFieldValue
 * records and its ProfileCustomField records in two collections, both empty at construction.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class CustomField:EntityBase
    {
        public CustomField()
        {
            this.CustomFieldValues = new HashSet<CustomFieldValue>();
            this.ProfileCustomFields = new HashSet<ProfileCustomField>();

        }

        public int CustomFieldID { get; set; }
        public string Name { get; set; }
        public string Descr { get; set; }
        public string DisplayType { get; set; }
        public string DataType { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        /// <summary>
        /// AvailableOnWebsite is a non-nullable int rather than a bool, so it defaults to 0 and can
        /// hold values other than 0 and 1.
        /// </summary>
        public int AvailableOnWebsite { get; set; }
    
        public virtual ICollection<CustomFieldValue> CustomFieldValues { get; set; }
        public virtual ICollection<ProfileCustomField> ProfileCustomFields { get; set; }
    }
}
