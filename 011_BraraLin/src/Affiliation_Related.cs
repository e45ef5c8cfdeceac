/*
 * Pairs an affiliation ID with an optional parent affiliation ID and keeps change stamps, holding
 * only raw IDs and no reference properties.
 */
using System;

namespace BraraLin
{
    public class Affiliation_Related:EntityBase
    {
        public int ID { get; set; }
        public int AffID { get; set; }
        public Nullable<int> ParentAffID { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    }
}
