/*
 * Stores one custom field Value as a string for a nullable ItemID, ItemTypeID and
 * ItemTypeCustomFieldID, with references to eCom_Items and eCom_ItemTypeCustomField.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    
    public partial class eCom_ItemTypeCustomFieldItemValue : EntityBase
    {
        public int ItemTypeCustomFieldValueID { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<int> ItemTypeID { get; set; }
        public Nullable<int> ItemTypeCustomFieldID { get; set; }
        public string Value { get; set; }
    
        public virtual eCom_Items eCom_Items { get; set; }
        public virtual eCom_ItemTypeCustomField eCom_ItemTypeCustomField { get; set; }
    }
}
