/*
 * Row linking a nullable ItemID and ShippingTypeID, with nullable double ShippingUnits and
 * ShippingAmount, and references to eCom_Items and eCom_ShippingType.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    
    public partial class eCom_ItemShippingOption : EntityBase
    {
        public int ItemShippingID { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<int> ShippingTypeID { get; set; }
        public Nullable<double> ShippingUnits { get; set; }
        public Nullable<double> ShippingAmount { get; set; }
    
        public virtual eCom_Items eCom_Items { get; set; }
        public virtual eCom_ShippingType eCom_ShippingType { get; set; }
    }
}
