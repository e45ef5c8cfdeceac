/*
 * Holds one member record's dues and membership values and links it to its source, type and
 * profile. There is no constructor, so the three navigation references start null, and nothing
 * here fills them from the matching id or string fields.
 */
namespace BraraLin
{
    using System;
    
    public partial class Member : EntityBase
    {
        public int ProfileID { get; set; }
        /// <summary>
        /// Not nullable, so an unset value reads as 0 rather than null.
        /// </summary>
        public int MemberID { get; set; }
        public Nullable<System.DateTime> MemberSince { get; set; }
        public string DuesType { get; set; }
        public string MemberType { get; set; }
        public string MemberSource { get; set; }
        public Nullable<double> DuesCycleAmount { get; set; }
        public string DuesCycle { get; set; }
        public Nullable<double> YearlyAmount { get; set; }
        public string Notes { get; set; }
        public Nullable<double> DuesPayingUnits { get; set; }
        public Nullable<double> DuesBasePrice { get; set; }
        public Nullable<double> DuesFlatFee { get; set; }
        public Nullable<int> DuesCalcMonth { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<bool> Inactive { get; set; }
        public Nullable<bool> EnhancedListing { get; set; }
    
        /// <summary>
        /// Suffixed because the plain names MemberSource and MemberType are already taken by the
        /// string properties above, and a class cannot have two members with one name.
        /// </summary>
        public virtual MemberSource MemberSource1 { get; set; }
        public virtual MemberType MemberType1 { get; set; }
        public virtual Profile Profile { get; set; }
    }
}
