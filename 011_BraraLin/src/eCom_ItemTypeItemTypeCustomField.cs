/*
 * Link row joining nullable ECOM_ItemTypeID and ItemTypeCustomFieldID values, with a nullable
 * DisplayOrder and a reference to each side.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    
    public partial class eCom_ItemTypeItemTypeCustomField : EntityBase
    {
        public int ItemTypeItemTypeCustomFieldID { get; set; }
        public Nullable<int> ItemTypeCustomFieldID { get; set; }
        public Nullable<int> ECOM_ItemTypeID { get; set; }
        public Nullable<int> DisplayOrder { get; set; }
    
        public virtual eCom_ItemType eCom_ItemType { get; set; }
        public virtual eCom_ItemTypeCustomField eCom_ItemTypeCustomField { get; set; }
    }
}
