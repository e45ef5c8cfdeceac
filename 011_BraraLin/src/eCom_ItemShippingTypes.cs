/*
 * Row with nullable ItemID and ShippingTypeID, units with a unit label, nullable FixedAmount and
 * VariableAmount doubles and a Formula string. It references eCom_Items and eCom_ShippingType.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    
    public partial class eCom_ItemShippingTypes : EntityBase
    {
        public int ItemShippingTypeID { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<int> ShippingTypeID { get; set; }
        public Nullable<double> ShippingUnits { get; set; }
        public string ShippingUnitLabel { get; set; }
        public Nullable<double> FixedAmount { get; set; }
        public Nullable<double> VariableAmount { get; set; }
        public string Formula { get; set; }
    
        public virtual eCom_Items eCom_Items { get; set; }
        public virtual eCom_ShippingType eCom_ShippingType { get; set; }
    }
}
