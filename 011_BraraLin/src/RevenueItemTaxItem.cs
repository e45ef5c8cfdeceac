/*
 * Pairs a revenue item's ItemNum with a TaxItemNum; only ItemNum has a navigation property.
 */
namespace BraraLin
{
    using System;
    
    public class RevenueItemTaxItem : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> ItemNum { get; set; }
        public Nullable<int> TaxItemNum { get; set; }
    
        public virtual RevenueItem RevenueItem { get; set; }
    }
}
