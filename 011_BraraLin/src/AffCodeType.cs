/*
 * Names a category of affiliation codes and lists the affiliations in it, starting from an empty
 * set on construction.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class AffCodeType:EntityBase
    {
        public AffCodeType()
        {
            this.Affiliations = new HashSet<Affiliation>();

        }

        public int AffCodeTypeID { get; set; }
        public string AffCodeType1 { get; set; }
        public string Descr { get; set; }
        /// <summary>
        /// AssignedTo is a nullable int with no matching reference property in this class.
        /// </summary>
        public Nullable<int> AssignedTo { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string ChangedBy { get; set; }
    
        public virtual ICollection<Affiliation> Affiliations { get; set; }
    }
}
