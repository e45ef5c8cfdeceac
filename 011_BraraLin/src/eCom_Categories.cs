/*
 * Category row with a name, a description, audit fields and a nullable ECOM_ParentCategoryID, plus
 * item and item-category collections created empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;

    public partial class eCom_Categories : EntityBase
    {
        public eCom_Categories()
        {
            this.eCom_ItemCategory = new HashSet<eCom_ItemCategory>();
            this.eCom_Items = new HashSet<eCom_Items>();
        }

        public int ECOM_CategoryID { get; set; }
        public string ECOM_Category { get; set; }
        public string ECOM_desc { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        /// <summary>
        /// Nullable, so a row can be saved with no value. If it is reported as a foreign key,
        /// Insert and Update turn 0 into null.
        /// </summary>
        public Nullable<int> ECOM_ParentCategoryID { get; set; }

        public virtual ICollection<eCom_ItemCategory> eCom_ItemCategory { get; set; }
        public virtual ICollection<eCom_Items> eCom_Items { get; set; }
    }
}
