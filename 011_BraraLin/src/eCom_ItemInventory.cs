/*
 * Inventory row holding a nullable double Quantity for a nullable ItemID, with an eCom_Items
 * reference.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;

    public partial class eCom_ItemInventory : EntityBase
    {
        public int InventoryID { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<double> Quantity { get; set; }

        public virtual eCom_Items eCom_Items { get; set; }
    }
}
