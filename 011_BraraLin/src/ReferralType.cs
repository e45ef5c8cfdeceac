/*
 * Holds a referral type's text and description, plus optional created and changed dates.
 */
namespace BraraLin
{
    using System;
    
    public class ReferralType : EntityBase
    {
        /// <summary>
        /// C# forbids a member with the same name as its class, hence ReferralType1.
        /// </summary>
        public string ReferralType1 { get; set; }
        public string ReferralTypeDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    }
}
