/*
 * Row pairing a nullable ItemID with a nullable CategoryID, with single references to eCom_Items
 * and eCom_Categories.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;

    public partial class eCom_ItemCategory : EntityBase
    {
        public int ItemCategoryID { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<int> CategoryID { get; set; }

        public virtual eCom_Categories eCom_Categories { get; set; }
        public virtual eCom_Items eCom_Items { get; set; }
    }
}
