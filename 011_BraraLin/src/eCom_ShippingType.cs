/*
 * Shipping type row with a name, a description and a nullable ItemNum, a single RevenueItem
 * reference, and shipping option and item shipping-type collections created empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class eCom_ShippingType : EntityBase
    {
        /// <summary>
        /// Both collections start empty. RevenueItem is not set here and stays null until it is
        /// assigned or loaded.
        /// </summary>
        public eCom_ShippingType()
        {
            this.eCom_ItemShippingOption = new HashSet<eCom_ItemShippingOption>();
            this.eCom_ItemShippingTypes = new HashSet<eCom_ItemShippingTypes>();
        }
    
        public int ShippingTypeID { get; set; }
        public string ShippingType { get; set; }
        public string Descr { get; set; }
        public Nullable<int> ItemNum { get; set; }
    
        public virtual ICollection<eCom_ItemShippingOption> eCom_ItemShippingOption { get; set; }
        public virtual ICollection<eCom_ItemShippingTypes> eCom_ItemShippingTypes { get; set; }
        public virtual RevenueItem RevenueItem { get; set; }
    }
}
