/*
 * Attaches an optional entry to a revenue item through ItemNum and ItemNum_Optional. It carries a
 * flat amount, a percent-of-line-item value, opt-in, action and payment type fields, and
 * per-profile settings that start as an empty set.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class RevenueItemsOptional : EntityBase
    {
        public RevenueItemsOptional()
        {
            this.RevenueItemsOptionalProfileSettings = new HashSet<RevenueItemsOptionalProfileSetting>();
        }
    
        public int ID { get; set; }
        public Nullable<int> ItemNum { get; set; }
        public string Descr { get; set; }
        public Nullable<double> FlatAmount { get; set; }
        /// <summary>
        /// FlatAmount and PercentOfLineItemAmount are both nullable doubles; this class says
        /// neither how they combine nor the percent's scale.
        /// </summary>
        public Nullable<double> PercentOfLineItemAmount { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public Nullable<int> ItemNum_Optional { get; set; }
        public Nullable<bool> OptIn { get; set; }
        /// <summary>
        /// Action is an int? whose values this class does not define.
        /// </summary>
        public Nullable<int> Action { get; set; }
        public Nullable<int> PaymentTypeID { get; set; }
        public Nullable<bool> ForceModification { get; set; }
    
        public virtual PaymentType PaymentType { get; set; }
        public virtual RevenueItem RevenueItem { get; set; }
        /// <summary>
        /// RevenueItem and RevenueItem1 sit beside the two ids ItemNum and ItemNum_Optional; their
        /// names don't show which reference follows which id.
        /// </summary>
        public virtual RevenueItem RevenueItem1 { get; set; }
        public virtual ICollection<RevenueItemsOptionalProfileSetting> RevenueItemsOptionalProfileSettings { get; set; }
    }
}
