/*
 * Item type row whose name is held in ECOM_ItemType1, with a description, audit fields and an
 * eCom_ItemTypeItemTypeCustomField collection created empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class eCom_ItemType : EntityBase
    {
        public eCom_ItemType()
        {
            this.eCom_ItemTypeItemTypeCustomField = new HashSet<eCom_ItemTypeItemTypeCustomField>();
        }
    
        public int ECOM_ItemTypeID { get; set; }
        public string ECOM_ItemType1 { get; set; }
        public string ECOM_ItemTypeDesc { get; set; }
        /// <summary>
        /// When these hold a value, DataContext clamps it into the SQL Server datetime range on
        /// save; null values are left as they are.
        /// </summary>
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual ICollection<eCom_ItemTypeItemTypeCustomField> eCom_ItemTypeItemTypeCustomField { get; set; }
    }
}
