/*
 * Option row with a title, a description and three nullable double amounts (AddToPrice,
 * AddToShippingUnits, AddToShippingPrice). It also has a nullable SortOrder and references
 * eCom_Items and eCom_ItemOptionTypes.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    
    public partial class eCom_ItemOptions : EntityBase
    {
        public int OptionID { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<int> ItemOptionTypeID { get; set; }
        public string Title { get; set; }
        public string Descr { get; set; }
        public Nullable<double> AddToPrice { get; set; }
        public Nullable<double> AddToShippingUnits { get; set; }
        public Nullable<double> AddToShippingPrice { get; set; }
        public Nullable<int> SortOrder { get; set; }
    
        public virtual eCom_ItemOptionTypes eCom_ItemOptionTypes { get; set; }
        public virtual eCom_Items eCom_Items { get; set; }
    }
}
