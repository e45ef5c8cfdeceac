/*
 * Holds one account row with a number, a description and optional links by ID to an accounting
 * package and a checkbook.
 */
using System;

namespace BraraLin
{
    public class Account:EntityBase
    {
        public int ID { get; set; }
        public string AccountNum { get; set; }
        public string Descr { get; set; }
        public Nullable<int> AccountingPackageID { get; set; }
        public Nullable<int> CheckbookID { get; set; }

        public virtual AccountingPackage AccountingPackage { get; set; }
    }
}
