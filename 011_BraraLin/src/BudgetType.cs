/*
 * Defines a budget type with a name, a description and change stamps; its constructor does nothing
 * and it has no related collections.
 */
using System;

namespace BraraLin
{
    public class BudgetType:EntityBase
    {
        public int BudgetTypeID { get; set; }
        public string BudgetType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
        public BudgetType()
        {

        }
    }
}
