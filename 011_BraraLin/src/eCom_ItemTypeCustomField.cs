/*
 * Custom field definition with a name, a description, a DataType string and three nullable display
 * flags. It has two collections, one of per-item values and one of item-type links, both created
 * empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class eCom_ItemTypeCustomField : EntityBase
    {
        /// <summary>
        /// Both collections start empty so values and links can be added to a new field before
        /// saving.
        /// </summary>
        public eCom_ItemTypeCustomField()
        {
            this.eCom_ItemTypeCustomFieldItemValue = new HashSet<eCom_ItemTypeCustomFieldItemValue>();
            this.eCom_ItemTypeItemTypeCustomField = new HashSet<eCom_ItemTypeItemTypeCustomField>();
        }
    
        public int ItemTypeCustomFieldID { get; set; }
        public string Name { get; set; }
        public string Descr { get; set; }
        /// <summary>
        /// A plain string; nothing in this class limits which values it may hold.
        /// </summary>
        public string DataType { get; set; }
        public Nullable<bool> Searchable { get; set; }
        public Nullable<bool> ShowOnListPages { get; set; }
        public Nullable<bool> ShowOnDetailPage { get; set; }
    
        public virtual ICollection<eCom_ItemTypeCustomFieldItemValue> eCom_ItemTypeCustomFieldItemValue { get; set; }
        public virtual ICollection<eCom_ItemTypeItemTypeCustomField> eCom_ItemTypeItemTypeCustomField { get; set; }
    }
}
