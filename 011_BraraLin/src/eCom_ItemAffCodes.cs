/*
 * Row with an int ID, a nullable ECOM_itemid and an AffCode string, plus single Affiliation and
 * eCom_Items references.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;

    public partial class eCom_ItemAffCodes : EntityBase
    {
        public int ID { get; set; }
        public Nullable<int> ECOM_itemid { get; set; }
        public string AffCode { get; set; }

        public virtual Affiliation Affiliation { get; set; }
        public virtual eCom_Items eCom_Items { get; set; }
    }
}
