/*
 * Row with a title and nullable ItemID, OptionTypeID, SortOrder and Required values. It references
 * eCom_Items and eCom_OptionType and has an eCom_ItemOptions collection created empty.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public partial class eCom_ItemOptionTypes : EntityBase
    {
        /// <summary>
        /// The collection starts empty so options can be added to a new instance before it is
        /// saved.
        /// </summary>
        public eCom_ItemOptionTypes()
        {
            this.eCom_ItemOptions = new HashSet<eCom_ItemOptions>();
        }
    
        public int ItemOptionTypeID { get; set; }
        public string Title { get; set; }
        public Nullable<int> ItemID { get; set; }
        public Nullable<int> OptionTypeID { get; set; }
        public Nullable<int> SortOrder { get; set; }
        public Nullable<bool> Required { get; set; }
    
        public virtual ICollection<eCom_ItemOptions> eCom_ItemOptions { get; set; }
        public virtual eCom_Items eCom_Items { get; set; }
        public virtual eCom_OptionType eCom_OptionType { get; set; }
    }
}
