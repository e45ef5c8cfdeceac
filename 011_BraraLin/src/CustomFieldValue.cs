/*
 * Holds one string value for a custom field, linked by a nullable CustomFieldID and the
 * CustomField reference.
 */
using System;

namespace BraraLin
{
    public class CustomFieldValue:EntityBase
    {
        public int CustomFieldValueID { get; set; }
        public Nullable<int> CustomFieldID { get; set; }
        public string FieldValue { get; set; }
    
        public virtual CustomField CustomField { get; set; }
    }
}
