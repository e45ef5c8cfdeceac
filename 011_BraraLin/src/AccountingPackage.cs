/*
 * Describes one accounting package: an optional owning entity, a nullable type code and several
 * connection settings kept as plain strings. It also gathers the accounts, adjustment types,
 * payment types, revenue items and transactions that refer to it. The constructor fills all five
 * collections with empty HashSets, so a new package can take children without null checks.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class AccountingPackage:EntityBase
    {
        public AccountingPackage()
        {
            this.Accounts = new HashSet<Account>();
            this.AdjustmentTypes = new HashSet<AdjustmentType>();
            this.PaymentTypes = new HashSet<PaymentType>();
            this.RevenueItems = new HashSet<RevenueItem>();
            this.Transactions = new HashSet<Transaction>();

        }

        public int AccountingPackageID { get; set; }
        /// <summary>
        /// EntityID is nullable, so a package may exist with no entity ID; the Entity reference
        /// below sits beside it.
        /// </summary>
        public Nullable<int> EntityID { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// PackageType is a nullable int, so null stands for no type set, apart from any numeric
        /// value.
        /// </summary>
        public Nullable<int> PackageType { get; set; }
        public string QB_ApplicationDirectory { get; set; }
        public string QB_CompanyFile { get; set; }
        public string MDGP_ConnectionString { get; set; }
        public string Intacct_CustomerID { get; set; }
        public string Intacct_UserID { get; set; }
        public string Intacct_Password { get; set; }
    
        public virtual Entity Entity { get; set; }
        public virtual ICollection<Account> Accounts { get; set; }
        public virtual ICollection<AdjustmentType> AdjustmentTypes { get; set; }
        public virtual ICollection<PaymentType> PaymentTypes { get; set; }
        public virtual ICollection<RevenueItem> RevenueItems { get; set; }
        public virtual ICollection<Transaction> Transactions { get; set; }
    }
}
