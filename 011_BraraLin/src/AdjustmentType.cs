/*
 * Defines an adjustment type with its general-ledger account, debit and credit accounts, a normal
 * balance and cash-basis and reversing flags. It may belong to an accounting package by nullable
 * ID and lists the adjustments of that type, starting empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class AdjustmentType:EntityBase
    {
        public AdjustmentType()
        {
            this.Adjustments = new HashSet<Adjustment>();

        }

        public int AdjustmentTypeID { get; set; }
        public string AdjustmentType1 { get; set; }
        public string Descr { get; set; }
        public string GLAccountNum { get; set; }
        /// <summary>
        /// NormalBalance is free text, and nothing here limits it to a fixed set of values.
        /// </summary>
        public string NormalBalance { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string DebitAccount { get; set; }
        public string CreditAccount { get; set; }
        public Nullable<bool> CashBasis { get; set; }
        public Nullable<int> AccountingPackageID { get; set; }
        public Nullable<bool> ReversingEntry { get; set; }
    
        public virtual AccountingPackage AccountingPackage { get; set; }
        public virtual ICollection<Adjustment> Adjustments { get; set; }
    }
}
